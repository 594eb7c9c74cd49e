' Upgrades the database schema one version at a time through four shared routines that each follow
' the same gate. Each routine reads the Version value from MasterSettings and acts only when it
' equals the version just before its target. It then sends DDL in one of three SQL dialects,
' chosen by the inherited DBTypeCode, and runs dialect-neutral statements that give the new
' columns values on existing rows. Its last statement writes the new version string. Each routine
' writes exactly the string the next one checks for, so calling them in ascending order carries a
' 5.0 database to 5.4 in one pass. Calling one out of order or a second time only reads the
' version and changes nothing.
Imports System.Data.OleDb
Imports eBioServerLibrary.common
Imports System.Data
Imports System.Web

Namespace Manage
Partial Public Class UserManagement
    Inherits DatabaseConnection

    ''' <summary>
    ''' Adds IsTaxable to the four payslip and salary-structure tables and OpStamp to Devices.
    ''' Creates the DeviceCommands, DeviceOperationLogs and DeviceOperationLogTypes tables, then
    ''' seeds the log-type table with codes 0 through 32.
    ''' </summary>
    Public Shared Sub UPdateVersion50to51()
        ' Prepares the inherited connection state that MyExecuteReader, MyExecuteNonQuery and
        ' DBTypeCode rely on, so it must run before any of them.
        setupDB()
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand

        ' Starts empty so that a MasterSettings table with no rows leaves a value that matches no
        ' upgrade gate, and nothing is changed.
        Dim version As String = ""
        cmd = New OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dr = MyExecuteReader(cmd)
        ' Only the first row is read; MasterSettings is treated as holding a single settings row.
        If dr.Read Then
            version = dr("Version")
        End If
        ' The reader is closed before the same command object is repointed at the upgrade
        ' statements, so it is not left open against the connection while they run.
        dr.Close()

        ' The gate needs an exact match with the previous version string, which makes the step a
        ' no-op on any database already at 5.1 or later.
        If version = "eTimeTrackLite 5.0" Then


            ' If DBTypeCode matches none of the three cases, no DDL runs, but the statements after
            ' End Select still execute against the tables as they stand.
            Select Case DBTypeCode
                Case "123"
                    ' This branch's DDL uses Oracle-style syntax: NUMBER(10,0) columns, a named
                    ' primary-key constraint, and triggers that select from dual in place of
                    ' identity columns.
                    cmd.CommandText = "ALTER TABLE PayslipEarnings ADD  ISTAXABLE  NUMBER(10,0) "
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE PayslipDeductions ADD  ISTAXABLE  NUMBER(10,0) "
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE SalaryStructureDeductions ADD  ISTAXABLE  NUMBER(10,0) "
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE SalaryStructureEarnings ADD  ISTAXABLE  NUMBER(10,0) "
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE Devices ADD  OPSTAMP  Varchar(255)"
                    MyExecuteNonQuery(cmd)

                    ' DeviceCommand allows 4000 characters here, while the branch using memo gives
                    ' the same column long-text storage instead.
                    cmd.CommandText = "CREATE TABLE DEVICECOMMANDS (DEVICECOMMANDID NUMBER(10,0) NOT NULL ENABLE, TITLE VARCHAR(255), DEVICECOMMAND VARCHAR(4000), SERIALNUMBER VARCHAR(255) , STATUS VARCHAR(255) , TYPE VARCHAR(255) , CREATIONDATE DATE , EXECUTIONDATE DATE ,CONSTRAINT DEVICECOMMANDS_PK PRIMARY KEY (DEVICECOMMANDID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE TABLE DEVICEOPERATIONLOGS(DEVICEOPERATIONLOGID NUMBER(10,0) NOT NULL ENABLE, DEVICEOPERATIONLOGCODE NUMBER(10,0) , DEVICEOPERATIONLOGEXECUTEDON  DATE , SERIALNUMBER  VARCHAR(255) ,CONSTRAINT DEVICEOPERATIONLOGS_PK PRIMARY KEY (DEVICEOPERATIONLOGID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE TABLE DEVICEOPERATIONLOGTYPES(OPERATIONLOGTYPEID NUMBER(10,0) NOT NULL ENABLE, OPERATIONLOGTYPECODE NUMBER(10,0) , OPERATIONLOGTYPENAME VARCHAR(255) ,CONSTRAINT DEVICEOPERATIONLOGTYPES_PK PRIMARY KEY(OPERATIONLOGTYPEID))"
                    MyExecuteNonQuery(cmd)


                    ' Fills the key only when an insert leaves it null. NVL turns the MAX of an
                    ' empty table into 0, so the first row gets 1; with existing ids 1, 2 and 5,
                    ' the next insert gets 6. The seed inserts further down depend on this because
                    ' they never supply an id.
                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_DEVICECOMMANDS"" BEFORE insert on ""DEVICECOMMANDS"" for each row  WHEN (new.DEVICECOMMANDID IS NULL) begin SELECT (SELECT NVL(MAX(DEVICECOMMANDID),0)+1  FROM DEVICECOMMANDS) INTO :new.DEVICECOMMANDID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    ' Enables the trigger explicitly after creating it so that inserts run right
                    ' after it receive keys.
                    cmd.CommandText = "ALTER TRIGGER  ""TGR_DEVICECOMMANDS"" ENABLE"
                    MyExecuteNonQuery(cmd)


                    ' Same MAX+1 key rule as the DeviceCommands trigger, applied to
                    ' DeviceOperationLogs.
                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_DEVICEOPERATIONLOGS"" BEFORE insert on ""DEVICEOPERATIONLOGS"" for each row  WHEN (new.DEVICEOPERATIONLOGID IS NULL) begin SELECT (SELECT NVL(MAX(DEVICEOPERATIONLOGID),0)+1  FROM DEVICEOPERATIONLOGS) INTO :new.DEVICEOPERATIONLOGID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_DEVICEOPERATIONLOGS"" ENABLE"
                    MyExecuteNonQuery(cmd)


                    ' Same MAX+1 key rule for the log-type table. It must exist before the seed
                    ' inserts below, which omit OperationLogTypeId.
                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_DEVICEOPERATIONLOGTYPES"" BEFORE insert on ""DEVICEOPERATIONLOGTYPES"" for each row  WHEN (new.OPERATIONLOGTYPEID IS NULL) begin SELECT (SELECT NVL(MAX(OPERATIONLOGTYPEID),0)+1  FROM DEVICEOPERATIONLOGTYPES) INTO :new.OPERATIONLOGTYPEID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_DEVICEOPERATIONLOGTYPES"" ENABLE"
                    MyExecuteNonQuery(cmd)

                ' This branch's DDL uses SQL Server-style syntax: int and nvarchar types, with
                ' identity(1,1) keys that start at 1 and step by 1, so no triggers are needed.
                Case "789"
                    cmd.CommandText = "ALTER TABLE PayslipEarnings ADD  IsTaxable  int "
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE PayslipDeductions ADD  IsTaxable  int "
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE SalaryStructureDeductions ADD  IsTaxable  int "
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE SalaryStructureEarnings ADD  IsTaxable  int "
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE Devices  ADD  OpStamp  NVarchar(255)"
                    MyExecuteNonQuery(cmd)

                    ' The identity column gives each inserted command its key automatically, just
                    ' as the trigger does in the first branch.
                    cmd.CommandText = "CREATE TABLE DeviceCommands (DeviceCommandId Int identity(1,1), Title  NVarchar(255), DeviceCommand NVarchar(4000), SerialNumber NVarchar(255) , Status NVarchar(255) , Type NVarchar(255) , CreationDate Datetime , ExecutionDate Datetime,CONSTRAINT DeviceCommands_PK PRIMARY KEY (DeviceCommandId))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE TABLE DeviceOperationLogs(DeviceOperationLogId Int identity(1,1), DeviceOperationLogCode  int, DeviceOperationLogExecutedOn Datetime , SerialNumber NvarChar(255),CONSTRAINT DeviceOperationLogs_PK PRIMARY KEY (DeviceOperationLogId))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE TABLE DeviceOperationLogTypes(OperationLogTypeId Int identity(1,1), OperationLogTypeCode int , OperationLogTypeName nVarchar(255),CONSTRAINT DeviceOperationLogTypes_PK PRIMARY KEY (OperationLogTypeId))"
                    MyExecuteNonQuery(cmd)

                ' This branch's DDL uses Access/Jet-style syntax: ADD Column, Text(n), memo, bit
                ' and AUTOINCREMENT keys.
                Case "319"

                    ' Here IsTaxable is a bit column, so the later update to 0 stores false.
                    cmd.CommandText = "ALTER TABLE PayslipEarnings ADD Column IsTaxable bit "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE PayslipDeductions ADD Column IsTaxable bit "
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE SalaryStructureDeductions ADD Column IsTaxable bit "
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE SalaryStructureEarnings ADD Column IsTaxable bit "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE Devices ADD Column OpStamp Text(255) "
                    MyExecuteNonQuery(cmd)



                    ' The AUTOINCREMENT primary key numbers rows itself, so the shared seed
                    ' inserts work unchanged in this dialect.
                    cmd.CommandText = "CREATE TABLE DeviceCommands (DeviceCommandId AUTOINCREMENT Not Null Primary key, Title Text(255), DeviceCommand memo, SerialNumber Text(255) , Status Text(255) , Type Text(255) , CreationDate Datetime , ExecutionDate Datetime)"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE TABLE DeviceOperationLogs(DeviceOperationLogId AUTOINCREMENT Not Null Primary key, DeviceOperationLogCode  Number, DeviceOperationLogExecutedOn Datetime , SerialNumber Text(255)) "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE TABLE DeviceOperationLogTypes(OperationLogTypeId AUTOINCREMENT Not Null Primary key, OperationLogTypeCode int , OperationLogTypeName Text(255))"
                    MyExecuteNonQuery(cmd)
            End Select

            ' The new columns are empty on rows that already exist; setting IsTaxable to 0 on
            ' every row of all four tables gives them a defined value under every dialect.
            cmd.CommandText = "Update PayslipEarnings set IsTaxable=0"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "Update PayslipDeductions set IsTaxable=0"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "Update SalaryStructureDeductions set IsTaxable=0"
            MyExecuteNonQuery(cmd)

            cmd.CommandText = "Update SalaryStructureEarnings set IsTaxable=0"
            MyExecuteNonQuery(cmd)


            ' Seeds 33 log types with codes 0 to 32, one row per insert. No id is supplied, so
            ' each key comes from the trigger, identity or AUTOINCREMENT chosen above. The code,
            ' not the generated id, is the value stored in
            ' DeviceOperationLogs.DeviceOperationLogCode.
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(0,'Power On')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(1,'Power Off')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(2,'The Authentication is Failed')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(3,'Alarm')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(4,'Enter into the Main Menu')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(5,'Change The Setting')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(6,'Enroll a FingerPrint')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(7,'Enroll a Password')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(8,'Enroll a HID Card')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(9,'Delete a User')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(10,'Delete a FingerPrint')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(11,'Delete a Password')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(12,'Delete a RFID Card')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(13,'Clear the Data')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(14,'Create a MF Card')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(15,'Enroll a MF Card')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(16,'Register  a MF Card')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(17,'Delete The Registration of MF Card')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(18,'Clear the MF Cards Content')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(19,'Move The Enroll Data into Card')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(20,'Coyp The Data in The Card to The Machine')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(21,'Set The Time')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(22,'Factory Setting')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(23,'Delete The In And Out Record')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(24,'Clear The Administrator Privilege')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(25,'Modify The Setting of Access Control Group')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(26,'Modify The Setting Of User Access Control')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(27,'Modify The Time Field Of Access Control')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(28,'Modify The Setting Of Unclock Combination')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(29,'Unclock')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(30,'Enroll a User')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(31,'Change The Finger Prints Attribute')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "insert into DeviceOperationLogTypes(OperationLogTypeCode,OperationLogTypeName) values(32,'Duress Alarm')"
            MyExecuteNonQuery(cmd)
            ' The version is written last, so the gate advances to 5.1 only after every preceding
            ' statement has been issued.
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 5.1'"
            MyExecuteNonQuery(cmd)

        End If

    End Sub

    ''' <summary>
    ''' Adds Grade, Team and IsRecieveNotification to Employees and gives them values on existing
    ''' rows. It only acts on a database at 5.1, which is the version the previous step writes.
    ''' </summary>
    Public Shared Sub UPdateVersion51to52()
        setupDB()
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand

        Dim version As String = ""
        cmd = New OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dr = MyExecuteReader(cmd)
        If dr.Read Then
            version = dr("Version")
        End If
        dr.Close()

        ' Exact match on the string the 5.0-to-5.1 step writes; any other value skips the whole
        ' step.
        If version = "eTimeTrackLite 5.1" Then


            Select Case DBTypeCode
                Case "123"
                    ' Oracle-style syntax accepts a parenthesised list, so all three columns are
                    ' added in one statement.
                    cmd.CommandText = "ALTER TABLE Employees ADD ( GRADE varchar2(255) , TEAM varchar2(255) , ISRECIEVENOTIFICATION NUMBER(10,0) )"
                    MyExecuteNonQuery(cmd)

                Case "789"
                    ' Without parentheses, this dialect still adds several comma-separated columns
                    ' in one ALTER.
                    cmd.CommandText = "ALTER TABLE Employees ADD  Grade nvarchar(255) ,  Team nvarchar(255) ,IsRecieveNotification int  "
                    MyExecuteNonQuery(cmd)

                Case "319"
                    ' A single ADD Column statement carries all three column definitions here as
                    ' well.
                    cmd.CommandText = "ALTER TABLE Employees ADD Column Grade text(255), Team nvarchar(255) ,IsRecieveNotification bit"
                    MyExecuteNonQuery(cmd)
            End Select
            ' Existing employees get empty Grade and Team strings and IsRecieveNotification 0,
            ' which is false for the bit column.
            cmd.CommandText = "Update Employees set Grade='',Team='',IsRecieveNotification=0"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "Update MasterSettings set Version='eTimeTrackLite 5.2'"
            MyExecuteNonQuery(cmd)

        End If

    End Sub


    ''' <summary>
    ''' Adds a HolidayGroup number to Employees and a HolidayGroups text column to Holidays. It only
    ''' acts on a database at 5.2.
    ''' </summary>
    Public Shared Sub UPdateVersion52to53()
        setupDB()
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand

        Dim version As String = ""
        cmd = New OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dr = MyExecuteReader(cmd)
        If dr.Read Then
            version = dr("Version")
        End If
        dr.Close()

        If version = "eTimeTrackLite 5.2" Then


            Select Case DBTypeCode
                Case "123"
                    ' HOLIDAYGROUP is numeric while HOLIDAYGROUPS on Holidays is text, and the
                    ' same pairing holds in all three dialects.
                    cmd.CommandText = "ALTER TABLE Employees ADD ( HOLIDAYGROUP  NUMBER(10,0) )"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE Holidays ADD ( HOLIDAYGROUPS  Varchar2(255) )"
                    MyExecuteNonQuery(cmd)

                Case "789"
                    cmd.CommandText = "ALTER TABLE Employees ADD  HolidayGroup int   "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE Holidays ADD  HolidayGroups nvarchar(255)   "
                    MyExecuteNonQuery(cmd)

                Case "319"
                    cmd.CommandText = "ALTER TABLE Employees ADD Column HolidayGroup Number"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE Holidays ADD Column HolidayGroups text(255)"
                    MyExecuteNonQuery(cmd)
            End Select
            ' Every existing employee gets HolidayGroup -1, and every holiday gets an empty
            ' HolidayGroups string. Both updates have no WHERE clause, so they cover all rows.
            cmd.CommandText = "Update Employees set HolidayGroup =-1"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "Update Holidays set HolidayGroups =''"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "Update MasterSettings set Version='eTimeTrackLite 5.3'"
            MyExecuteNonQuery(cmd)

        End If

    End Sub

    ''' <summary>
    ''' Adds early-going grace, overtime cap and half-day/absent-day settings to Categories, plus a
    ''' second begin/end time pair to SpecialEntries. It only acts on a database at 5.3.
    ''' </summary>
    Public Shared Sub UPdateVersion53to54()
        setupDB()
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand

        Dim version As String = ""
        cmd = New OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dr = MyExecuteReader(cmd)
        If dr.Read Then
            version = dr("Version")
        End If
        dr.Close()

        If version = "eTimeTrackLite 5.3" Then


            Select Case DBTypeCode
                Case "123"
                    ' Six columns go into Categories in one statement. The P-prefixed pair of
                    ' flags and minute fields are numeric or bit flags, and the minute values are
                    ' stored as text.
                    cmd.CommandText = "ALTER TABLE Categories ADD (  EarlyGoingGraceTime varchar2(255) , MaxOT varchar2(255), PCalculateHalfDay Number(10,0),PHalfDayMins varchar2(255) ,PCalculateAbsentDay Number(10,0) ,PAbsentDayMins varchar2(255) )"
                    MyExecuteNonQuery(cmd)

                    ' BeginTime2 and EndTime2 are text columns in every dialect, matching the
                    ' empty-string values the update below gives them.
                    cmd.CommandText = "ALTER TABLE SpecialEntries ADD (  BeginTime2 varchar2(255) , EndTime2 varchar2(255))"
                    MyExecuteNonQuery(cmd)

                Case "789"
                    cmd.CommandText = "ALTER TABLE Categories ADD   EarlyGoingGraceTime nvarchar(255) ,MaxOT nvarchar(255), PCalculateHalfDay int,PHalfDayMins nvarchar(255) ,PCalculateAbsentDay int ,PAbsentDayMins nvarchar(255) "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE SpecialEntries ADD  BeginTime2 nvarchar(255) , EndTime2 nvarchar(255)"
                    MyExecuteNonQuery(cmd)

                Case "319"
                    ' PCalculateHalfDay and PCalculateAbsentDay are bit here, so the later updates
                    ' to 0 store false. The other dialects store the same 0 in integer columns.
                    cmd.CommandText = "ALTER TABLE Categories ADD  Column EarlyGoingGraceTime Text(255) ,MaxOT text(255), PCalculateHalfDay bit ,PHalfDayMins text(255) ,PCalculateAbsentDay bit ,PAbsentDayMins text(255)"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE SpecialEntries ADD  Column BeginTime2 Text(255) , EndTime2 Text(255)"
                    MyExecuteNonQuery(cmd)
            End Select
            ' EarlyGoingGraceTime copies each category's own GraceTime, so a category whose
            ' GraceTime is '10' starts with EarlyGoingGraceTime '10'. MaxOT, both flags and both
            ' minute fields start at 0 on every row.
            cmd.CommandText = "Update Categories set EarlyGoingGraceTime=GraceTime,MaxOT=0,PCalculateHalfDay=0,PHalfDayMins=0,PCalculateAbsentDay=0,PAbsentDayMins=0"
            MyExecuteNonQuery(cmd)
            ' Every special entry starts with an empty second time pair.
            cmd.CommandText = "Update SpecialEntries set BeginTime2='',EndTime2=''"
            MyExecuteNonQuery(cmd)
            ' Writing 5.4 last means a repeat call finds 5.4, fails its 5.3 gate and leaves the
            ' database alone.
            cmd.CommandText = "Update MasterSettings set Version='eTimeTrackLite 5.4'"
            MyExecuteNonQuery(cmd)

        End If

    End Sub


End Class
End Namespace
