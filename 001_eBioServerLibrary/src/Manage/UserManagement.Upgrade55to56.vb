' Upgrades the database schema from the stored 5.5 version stamp to 5.6 in one pass, with the
' version string in MasterSettings deciding whether anything runs at all. When the stamp matches,
' it adds a DownLoadType column to Devices and creates the same sixteen tables in one of three SQL
' dialects, chosen by DBTypeCode. A shared tail then seeds one TimeZones row, fills the new
' Devices column and replaces nulls in several Employees, SpecialEntries and Holidays columns. The
' stamp is rewritten to 5.6 as the very last statement, so a later call finds a non-matching
' version and does nothing. Every statement goes through one reused OleDbCommand and the inherited
' setupDB, MyExecuteReader and MyExecuteNonQuery helpers.
Imports System.Data.OleDb
Imports System.Web.Mail
Imports System.Security.Cryptography

Namespace Manage
Partial Public Class UserManagement
    Inherits DatabaseConnection

    ''' <summary>
    ''' Runs only when the stored version equals the 5.5 string, so calling it on an already
    ''' upgraded database, or on one at any other version, changes nothing. It takes no arguments
    ''' and returns nothing; all input comes from MasterSettings and DBTypeCode.
    ''' </summary>
    Public Shared Sub UPdateVersion55to56()
        ' Called before any command is built, because every later MyExecuteReader and
        ' MyExecuteNonQuery call depends on the database setup it performs.
        setupDB()
        Dim rdr As OleDbDataReader
        Dim cmd As OleDbCommand

        Dim Version As String
        ' Starts empty so that a MasterSettings table with no rows falls through the version check
        ' below and leaves the schema untouched.
        Version = ""
        cmd = New OleDbCommand
        ' Reads no key or filter, so if MasterSettings holds several rows only the first one
        ' returned decides whether the upgrade runs.
        cmd.CommandText = "select Version from MasterSettings"
        rdr = MyExecuteReader(cmd)
        ' Read is called once: a single row is enough to decide, and an empty result keeps Version
        ' at its empty default.
        If rdr.Read Then
            Version = rdr.Item("Version")
        End If
        ' The reader is closed before any further command is issued on the reused command object.
        ' An open OleDbDataReader keeps its connection busy until it is closed.
        rdr.Close()
        ' The gate makes the upgrade one-shot. The stamp is only changed at the end of this block,
        ' so the comparison fails on any later call.
        If Version = "eTimeTrackLite 5.5" Then


            ' Each case holds DDL for one SQL dialect. The three branches create the same tables
            ' with the same column names but dialect-specific types and key generation. No
            ' statement in any branch declares a FOREIGN KEY, so the order in which the tables are
            ' created carries no dependency.
            Select Case DBTypeCode
                ' This branch's DDL is Oracle syntax, using NUMBER(10,0) columns, a named primary
                ' key constraint per table, and a BEFORE INSERT trigger per table to generate
                ' keys, since no identity column is declared here.
                Case "123"

                    ' Oracle's ALTER TABLE ... ADD takes the column list in parentheses. The new
                    ' column is null on existing rows until the shared UPDATE after the Select
                    ' block sets it.
                    cmd.CommandText = "ALTER TABLE Devices ADD ( DOWNLOADTYPE  NUMBER(10,0) )"
                    MyExecuteNonQuery(cmd)

                    ' The key column is NOT NULL with a named primary key, but it has no default.
                    ' Inserts that leave it out rely on the trigger created next to fill it.
                    cmd.CommandText = "CREATE  TABLE  ACCESSGROUPDOORS  (  ACCESSGROUPDOORID NUMBER(10,0) NOT NULL ENABLE, ACCESSGROUPID  NUMBER(10,0), DOORID  NUMBER(10,0), CONTROLLERID  NUMBER(10,0) , RECORDSTATUS  NUMBER(10,0) , CONSTRAINT ACCESSGROUPDOOR_PK PRIMARY KEY (ACCESSGROUPDOORID))"
                    MyExecuteNonQuery(cmd)

                    ' The WHEN clause fires only when the insert leaves the key null, so explicit
                    ' ids are kept. Otherwise the trigger takes MAX of the existing keys plus one,
                    ' with NVL turning an empty table's null MAX into 0. For example, an empty
                    ' table gives id 1, and a table whose highest id is 7 gives 8.
                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_ACCESSGROUPDOORS"" BEFORE insert on ""ACCESSGROUPDOORS"" for each row  WHEN (new.ACCESSGROUPDOORID IS NULL) begin SELECT (SELECT NVL(MAX(ACCESSGROUPDOORID),0)+1  FROM ACCESSGROUPDOORS) INTO :new.ACCESSGROUPDOORID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    ' Enables the trigger by name right after it is created. The quoted upper-case
                    ' name must match the name used in CREATE OR REPLACE TRIGGER.
                    cmd.CommandText = "ALTER TRIGGER  ""TGR_ACCESSGROUPDOORS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' Same table-trigger-enable triple as above. Every table in this branch
                    ' follows this pattern with its own key column and trigger name.
                    cmd.CommandText = "CREATE  TABLE  ACCESSGROUPMEMBERS (  ACCESSGROUPMEMBERID  NUMBER(10,0) NOT NULL ENABLE, ACCESSGROUPID  NUMBER(10,0), EMPLOYEEID NUMBER(10,0) , RECORDSTATUS  NUMBER(10,0) , CONSTRAINT ACCESSGROUPMEMBER_PK PRIMARY KEY ( ACCESSGROUPMEMBERID  ))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_ACCESSGROUPMEMBERS"" BEFORE insert on ""ACCESSGROUPMEMBERS"" for each row  WHEN (new.ACCESSGROUPMEMBERID IS NULL) begin SELECT (SELECT NVL(MAX(ACCESSGROUPMEMBERID),0)+1  FROM ACCESSGROUPMEMBERS) INTO :new.ACCESSGROUPMEMBERID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_ACCESSGROUPMEMBERS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' Referenced by TimeZoneId on access groups; no constraint ties the two tables
                    ' together, so the link is kept only by the values stored.
                    cmd.CommandText = "CREATE  TABLE  ACCESSGROUPS (  ACCESSGROUPID  NUMBER(10,0) NOT NULL ENABLE, ACCESSGROUPNAME VARCHAR(255),  TIMEZONEID  NUMBER(10,0) , RECORDSTATUS  NUMBER(10,0) , CONSTRAINT ACCESSGROUP_PK PRIMARY KEY (ACCESSGROUPID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_ACCESSGROUPS"" BEFORE insert on ""ACCESSGROUPS"" for each row  WHEN (new.ACCESSGROUPID IS NULL) begin SELECT (SELECT NVL(MAX(ACCESSGROUPID),0)+1  FROM ACCESSGROUPS) INTO :new.ACCESSGROUPID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_ACCESSGROUPS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' DESCRIPTION is VARCHAR(4000) in this branch but 255 characters in the other
                    ' two, so the longest description the schema accepts depends on the database
                    ' type.
                    cmd.CommandText = "CREATE  TABLE  BUILDINGLOCATIONS (  BUILDINGLOCATIONID  NUMBER(10,0)  NOT NULL ENABLE, BUILDINGLOCATIONNAME  VARCHAR(255) ,  TYPE   VARCHAR(255)  ,  PARENTID VARCHAR(255) ,  DESCRIPTION  VARCHAR(4000) ,RECORDSTATUS  NUMBER(10,0) , CONSTRAINT BUILDINGLOCATION_PK PRIMARY KEY (BUILDINGLOCATIONID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_BUILDINGLOCATIONS"" BEFORE insert on ""BUILDINGLOCATIONS"" for each row  WHEN (new.BUILDINGLOCATIONID IS NULL) begin SELECT (SELECT NVL(MAX(BUILDINGLOCATIONID),0)+1  FROM BUILDINGLOCATIONS) INTO :new.BUILDINGLOCATIONID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_BUILDINGLOCATIONS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' Carries two DATE columns and a STATUS column in place of RECORDSTATUS,
                    ' unlike the other tables created here.
                    cmd.CommandText = "CREATE  TABLE  CONTROLLERCOMMANDS (  CONTROLLERCOMMANDID NUMBER(10,0)  NOT NULL ENABLE, CONTROLLERID  NUMBER(10,0),  COMMANDCONTENT VARCHAR(4000)  ,  CREATEDDATE DATE,  EXECUTIONDATE DATE , STATUS NUMBER(10,0) , CONSTRAINT CONTROLLERCOMMAND_PK PRIMARY KEY (CONTROLLERCOMMANDID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_CONTROLLERCOMMANDS"" BEFORE insert on ""CONTROLLERCOMMANDS"" for each row  WHEN (new.CONTROLLERCOMMANDID IS NULL) begin SELECT (SELECT NVL(MAX(CONTROLLERCOMMANDID),0)+1  FROM CONTROLLERCOMMANDS) INTO :new.CONTROLLERCOMMANDID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_CONTROLLERCOMMANDS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' Flag-like columns such as CLOSEANDREVERSELOCK, CURRENTPANEL, ALLPANEL and
                    ' ISATTENDANCE are plain NUMBER(10,0) here and integers in the SQL Server
                    ' branch, but BIT in the Access branch.
                    cmd.CommandText = "CREATE TABLE CONTROLLERDOORS ( CONTROLLERDOORID NUMBER(10,0) NOT NULL ENABLE ,CONTROLLERID NUMBER(10,0), DOORNAME VARCHAR(255),DOORNUMBER NUMBER(10,0),VALIDTIMEZONEID NUMBER(10,0), NORMALOPENTIMEZONEID NUMBER(10,0), LOCKDRIVEDURATION NUMBER(10,0),PUNCHINTERVAL NUMBER(10,0),SENSORTYPE VARCHAR(255),  DOORSTATUSDELAY NUMBER(10,0),CLOSEANDREVERSELOCK  NUMBER(10,0), VERIFYMODE VARCHAR(255) ,DURESSPASSWORD NUMBER(10,0)  , EMERGENCYPASSWORD NUMBER(10,0) ,CURRENTPANEL NUMBER(10,0), ALLPANEL NUMBER(10,0),ISATTENDANCE NUMBER(10,0), RECORDSTATUS NUMBER(10,0) ,CONSTRAINT CONTROLLERDOORS_PK PRIMARY KEY (CONTROLLERDOORID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_CONTROLLERDOORS"" BEFORE insert on ""CONTROLLERDOORS"" for each row  WHEN (new.CONTROLLERDOORID IS NULL) begin SELECT (SELECT NVL(MAX(CONTROLLERDOORID),0)+1  FROM CONTROLLERDOORS) INTO :new.CONTROLLERDOORID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_CONTROLLERDOORS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' The key column is HOLIDAYID rather than a name matching the table, and the
                    ' trigger below is written against that column.
                    cmd.CommandText = "CREATE TABLE CONTROLLERHOLIDAYS ( HOLIDAYID NUMBER(10,0) NOT NULL ENABLE ,HOLIDAYNAME VARCHAR(255), HOLIDAYTYPEID INT, HOLIDAYTYPE VARCHAR(255),  HOLIDAYDATE  DATE,   ISANNUALCYCLE NUMBER(10,0), RECORDSTATUS NUMBER(10,0),CONSTRAINT CONTROLLERHOLIDAYS_PK PRIMARY KEY (HOLIDAYID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_CONTROLLERHOLIDAYS"" BEFORE insert on ""CONTROLLERHOLIDAYS"" for each row  WHEN (new.HOLIDAYID IS NULL) begin SELECT (SELECT NVL(MAX(HOLIDAYID),0)+1  FROM CONTROLLERHOLIDAYS) INTO :new.HOLIDAYID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_CONTROLLERHOLIDAYS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' EVENTTYPE allows 4000 characters, matching the nvarchar(4000) and Memo
                    ' column used for it in the other branches.
                    cmd.CommandText = "CREATE TABLE CONTROLLERLOGS ( CONTROLLERLOGID  NUMBER(10,0)  NOT NULL ENABLE ,CONTROLLERID  NUMBER(10,0) , DOWNLOADDATE  DATE,  LOGDATE DATE, VERIFYTYPE  VARCHAR(255),  INOUTSTATE  VARCHAR(255),  USERID  VARCHAR(255), EVENTTYPE  VARCHAR(4000),  RECORDSTATUS  NUMBER(10,0)  ,CONSTRAINT CONTROLLERLOGS_PK PRIMARY KEY (CONTROLLERLOGID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_CONTROLLERLOGS"" BEFORE insert on ""CONTROLLERLOGS"" for each row  WHEN (new.CONTROLLERLOGID IS NULL) begin SELECT (SELECT NVL(MAX(CONTROLLERLOGID),0)+1  FROM CONTROLLERLOGS) INTO :new.CONTROLLERLOGID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_CONTROLLERLOGS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' DOORCOUNT, PORTNUMBER, BAUDRATE and SERIALPORTNUMBER are stored as text, not
                    ' numbers, in all three branches.
                    cmd.CommandText = "CREATE TABLE CONTROLLERS (CONTROLLERID  NUMBER(10,0)  NOT NULL ENABLE,CONTROLLERNAME  VARCHAR(255), TYPE  VARCHAR(255), DOORCOUNT  VARCHAR(255), BUILDINGLOCATIONID NUMBER(10,0) , ISTCTIP  NUMBER(10,0)  ,IPADDRESS VARCHAR(255),PORTNUMBER  VARCHAR(255), BAUDRATE  VARCHAR(255) , SERIALPORTNUMBER  VARCHAR(255), ANTIPASSBACK  NUMBER(10,0) , INTERLOCK NUMBER(10,0) , AUTOSYNCHRONIZEDEVICETIME  NUMBER(10,0) , SWITCHTWODOORWAY NUMBER(10,0) ,LASTLOGDOWNLOADDATE  DATE,  RECORDSTATUS NUMBER(10,0)  ,CONSTRAINT CONTROLLERS_PK PRIMARY KEY (CONTROLLERID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_CONTROLLERS"" BEFORE insert on ""CONTROLLERS"" for each row  WHEN (new.CONTROLLERID IS NULL) begin SELECT (SELECT NVL(MAX(CONTROLLERID),0)+1  FROM CONTROLLERS) INTO :new.CONTROLLERID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_CONTROLLERS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' Holds only ids and a status. FIRSTCARDID and EMPLOYEEID point at other
                    ' tables by value only.
                    cmd.CommandText = "CREATE  TABLE  FIRSTCARDMEMBERS (FIRSTCARDMEMBERID NUMBER(10,0)  NOT NULL ENABLE,FIRSTCARDID NUMBER(10,0) , EMPLOYEEID NUMBER(10,0) ,   RECORDSTATUS NUMBER(10,0)  ,CONSTRAINT FIRSTCARDMEMBERS_PK PRIMARY KEY (FIRSTCARDMEMBERID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_FIRSTCARDMEMBERS"" BEFORE insert on ""FIRSTCARDMEMBERS"" for each row  WHEN (new.FIRSTCARDMEMBERID IS NULL) begin SELECT (SELECT NVL(MAX(FIRSTCARDMEMBERID),0)+1  FROM FIRSTCARDMEMBERS) INTO :new.FIRSTCARDMEMBERID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_FIRSTCARDMEMBERS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE TABLE FIRSTCARDS ( FIRSTCARDID NUMBER(10,0) NOT NULL ENABLE ,FIRSTCARDNAME VARCHAR(255), TIMEZONEID NUMBER(10,0) , DOORID NUMBER(10,0) ,  RECORDSTATUS NUMBER(10,0)  ,CONSTRAINT FIRSTCARDS_PK PRIMARY KEY (FIRSTCARDID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_FIRSTCARDS"" BEFORE insert on ""FIRSTCARDS"" for each row  WHEN (new.FIRSTCARDID IS NULL) begin SELECT (SELECT NVL(MAX(FIRSTCARDID),0)+1  FROM FIRSTCARDS) INTO :new.FIRSTCARDID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_FIRSTCARDS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' Every non-key column except RECORDSTATUS is text, including OUTTIME.
                    cmd.CommandText = "CREATE TABLE LINKAGESETTINGS ( LINKAGESETTINGID  NUMBER(10,0) NOT NULL ENABLE ,LINKAGESETTINGNAME VARCHAR(255), CONTROLLERID NUMBER(10,0) ,EVENTTYPE VARCHAR(255),INADDR VARCHAR(255),OUTTYPE VARCHAR(255),  OUTADDR VARCHAR(255), OUTTIME VARCHAR(255), RESERVED VARCHAR(255), RECORDSTATUS NUMBER(10,0)  ,CONSTRAINT LINKAGESETTINGS_PK PRIMARY KEY (LINKAGESETTINGID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_LINKAGESETTINGS"" BEFORE insert on ""LINKAGESETTINGS"" for each row  WHEN (new.LINKAGESETTINGID IS NULL) begin SELECT (SELECT NVL(MAX(LINKAGESETTINGID),0)+1  FROM LINKAGESETTINGS) INTO :new.LINKAGESETTINGID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_LINKAGESETTINGS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' GROUP1 to GROUP5 are five fixed numeric columns, so a combination holds at
                    ' most five group references.
                    cmd.CommandText = "CREATE TABLE MULTICARDCOMBINATIONS (MULTICARDCOMBINATIONID NUMBER(10,0) NOT NULL ENABLE,MULTICARDCOMBINATIONNAME VARCHAR(255), CONTROLLERID NUMBER(10,0),DOORID NUMBER(10,0),GROUP1 NUMBER(10,0),GROUP2 NUMBER(10,0),  GROUP3 NUMBER(10,0), GROUP4 NUMBER(10,0), GROUP5 NUMBER(10,0), RECORDSTATUS NUMBER(10,0) ,CONSTRAINT MULTICARDCOMBINATIONS_PK PRIMARY KEY (MULTICARDCOMBINATIONID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_MULTICARDCOMBINATIONS"" BEFORE insert on ""MULTICARDCOMBINATIONS"" for each row  WHEN (new.MULTICARDCOMBINATIONID IS NULL) begin SELECT (SELECT NVL(MAX(MULTICARDCOMBINATIONID),0)+1  FROM MULTICARDCOMBINATIONS) INTO :new.MULTICARDCOMBINATIONID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_MULTICARDCOMBINATIONS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE TABLE MULTIGROUPMEMBERS (MULTIGROUPMEMBERID NUMBER(10,0) NOT NULL ENABLE,MULTIGROUPID NUMBER(10,0), EMPLOYEEID NUMBER(10,0), RECORDSTATUS NUMBER(10,0) ,CONSTRAINT  MULTIGROUPMEMBERS_PK PRIMARY KEY (MULTIGROUPMEMBERID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_MULTIGROUPMEMBERS"" BEFORE insert on ""MULTIGROUPMEMBERS"" for each row  WHEN (new.MULTIGROUPMEMBERID IS NULL) begin SELECT (SELECT NVL(MAX(MULTIGROUPMEMBERID),0)+1  FROM MULTIGROUPMEMBERS) INTO :new.MULTIGROUPMEMBERID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_MULTIGROUPMEMBERS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' The MULTIGROUPID key created here is the value that MULTIGROUPMEMBERS stores
                    ' in its MULTIGROUPID column.
                    cmd.CommandText = "CREATE TABLE MULTIGROUPS (MULTIGROUPID NUMBER(10,0) NOT NULL ENABLE,MULTIGROUPNAME VARCHAR(255), DESCRIPTION   VARCHAR(255),RECORDSTATUS NUMBER(10,0) ,CONSTRAINT MULTIGROUPS_PK PRIMARY KEY (MULTIGROUPID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_MULTIGROUPS"" BEFORE insert on ""MULTIGROUPS"" for each row  WHEN (new.MULTIGROUPID IS NULL) begin SELECT (SELECT NVL(MAX(MULTIGROUPID),0)+1  FROM MULTIGROUPS) INTO :new.MULTIGROUPID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_MULTIGROUPS"" ENABLE"
                    MyExecuteNonQuery(cmd)

                    ' Must exist before the shared insert after the Select block, which writes one
                    ' row into this table without giving a TIMEZONEID and so depends on the
                    ' trigger created next.
                    cmd.CommandText = "CREATE TABLE TIMEZONES (TIMEZONEID NUMBER(10,0) NOT NULL ENABLE,TIMEZONENAME VARCHAR(255),  DESCRIPTION   VARCHAR(255), SUNDAYTIMING VARCHAR(255), MONDAYTIMING  VARCHAR(255) , TUESDAYTIMING VARCHAR(255),  WEDNESDAYTIMING VARCHAR(255), THURSDAYTIMING VARCHAR(255) ,FRIDAYTIMING VARCHAR(255)  ,SATURDAYTIMING VARCHAR(255),  HOLIDAYTYPE1TIMING  VARCHAR(255), HOLIDAYTYPE2TIMING  VARCHAR(255), HOLIDAYTYPE3TIMING  VARCHAR(255),   RECORDSTATUS NUMBER(10,0) ,CONSTRAINT TIMEZONES_PK PRIMARY KEY (TIMEZONEID))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_TIMEZONES"" BEFORE insert on ""TIMEZONES"" for each row  WHEN (new.TIMEZONEID IS NULL) begin SELECT (SELECT NVL(MAX(TIMEZONEID),0)+1  FROM TIMEZONES) INTO :new.TIMEZONEID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TRIGGER  ""TGR_TIMEZONES"" ENABLE"
                    MyExecuteNonQuery(cmd)

                ' This branch's DDL is SQL Server syntax. Keys come from identity(1,1) columns, so
                ' no triggers are needed, and text columns are nvarchar.
                Case "789"
                    ' SQL Server's ADD takes the column without the COLUMN keyword or parentheses,
                    ' which is why this text differs from the other two branches.
                    cmd.CommandText = "ALTER TABLE Devices ADD  DownLoadType int   "
                    MyExecuteNonQuery(cmd)

                    ' identity(1,1) seeds at 1 and steps by 1, so the first inserted row gets id 1
                    ' and the next gets 2, without the insert naming the column.
                    cmd.CommandText = "Create TABLE AccessGroupDoors " _
                    & "(AccessGroupDoorId Int identity(1,1), AccessGroupId Int, ControllerId Int , DoorId int , RecordStatus int ," _
                    & "CONSTRAINT AccessGroupDoors_PK PRIMARY KEY (AccessGroupDoorId))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE AccessGroupMembers " _
                    & "(AccessGroupMemberId Int identity(1,1), AccessGroupId Int, EmployeeId Int , RecordStatus int ," _
                    & "CONSTRAINT AccessGroupMembers_PK PRIMARY KEY (AccessGroupMemberId))"
                    MyExecuteNonQuery(cmd)

                    ' Unlike the Oracle branch, the key column is not declared NOT NULL
                    ' explicitly; the primary key constraint makes it non-nullable in SQL Server.
                    cmd.CommandText = "Create TABLE AccessGroups" _
                   & "(  AccessGroupId Int identity(1,1),AccessGroupName nvarchar(255), TimeZoneId Int,  RecordStatus int ," _
                   & "CONSTRAINT AccessGroups_PK PRIMARY KEY (AccessGroupId))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE ControllerDoors " _
                    & "( ControllerDoorId Int identity(1,1),ControllerId Int, DoorName nvarchar(255),DoorNumber Int,ValidTimeZoneId Int, NormalOpenTimeZoneId Int," _
                    & " LockDriveDuration Int,PunchInterval Int,SensorType nvarchar(255), " _
                    & " DoorStatusDelay Int,CloseAndReverseLock  Int, VerifyMode nvarchar(255) " _
                    & ",DuressPassword Int  , EmergencyPassword Int ,CurrentPanel Int, AllPanel Int,IsAttendance Int, RecordStatus int ," _
                    & "CONSTRAINT ControllerDoors_PK PRIMARY KEY (ControllerDoorId))"
                    MyExecuteNonQuery(cmd)

                    ' HolidayDate is DateTime here where the Oracle branch uses DATE, so values
                    ' written through this table carry a time part in both dialects.
                    cmd.CommandText = "Create TABLE ControllerHolidays" _
                    & "( HolidayId Int identity(1,1),HolidayName nvarchar(255), HolidayTypeId Int, HolidayType nvarchar(255), " _
                    & " HolidayDate  DateTime,   IsAnnualCycle Int " _
                    & ", RecordStatus int ," _
                    & "CONSTRAINT ControllerHolidays_PK PRIMARY KEY ( HolidayId))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE ControllerLogs " _
                    & "(ControllerLogId Int identity(1,1),ControllerId int, DownloadDate DateTime,  LogDate DateTime, " _
                    & "VerifyType nvarchar(255), InOutState nvarchar(255), UserId nvarchar(255), EventType  nvarchar(4000)" _
                    & ",  RecordStatus int ," _
                    & "CONSTRAINT ControllerLogs_PK PRIMARY KEY (ControllerLogId))"
                    MyExecuteNonQuery(cmd)

                    ' LastLogDownloadDate is created empty for every controller row; nothing in
                    ' this upgrade writes it.
                    cmd.CommandText = "Create TABLE Controllers " _
                    & "(ControllerId Int identity(1,1),ControllerName nvarchar(255), Type nvarchar(255), DoorCount nvarchar(255)," _
                    & " BuildingLocationId Int, IsTCTIP int,IPAddress nvarchar(255),PortNumber nvarchar(255), BaudRate nvarchar(255) ," _
                    & " SerialPortNumber nvarchar(255), AntiPassback int,Interlock int, AutoSynchronizeDeviceTime Int,SwitchTwoDoorway int,LastLogDownloadDate DateTime,  RecordStatus int ," _
                    & "CONSTRAINT Controllers_PK PRIMARY KEY (ControllerId))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE FirstCardMembers" _
                    & "( FirstCardMemberId Int identity(1,1),FirstCardId int, EmployeeId int,   RecordStatus int ," _
                    & "CONSTRAINT FirstCardMembers_PK PRIMARY KEY (FirstCardMemberId))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE FirstCards" _
                    & "( FirstCardId Int identity(1,1),FirstCardName nvarchar(255), TimeZoneId int, DoorId int,  RecordStatus int ," _
                    & "CONSTRAINT FirstCards_PK PRIMARY KEY (FirstCardId))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE LinkageSettings " _
                    & "(LinkageSettingId Int identity(1,1),LinkageSettingName nvarchar(255), ControllerId int,EventType nvarchar(255),InAddr nvarchar(255),OutType nvarchar(255)," _
                    & "  OutAddr nvarchar(255), OutTime nvarchar(255), Reserved nvarchar(255), RecordStatus int ," _
                    & "CONSTRAINT LinkageSettings_PK PRIMARY KEY (LinkageSettingId))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE MultiCardCombinations " _
                    & "(MultiCardCombinationId Int identity(1,1),MultiCardCombinationName nvarchar(255), ControllerId int,DoorId int,Group1 int,Group2 int," _
                    & "  Group3 int, Group4 int, Group5 int, RecordStatus int ," _
                    & "CONSTRAINT MultiCardCombinations_PK PRIMARY KEY (MultiCardCombinationId))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE MultiGroupMembers " _
                    & "(MultiGroupMemberId Int identity(1,1),MultigroupId int, EmployeeId int, RecordStatus int ," _
                    & "CONSTRAINT  MultiGroupMembers_PK PRIMARY KEY (MultiGroupMemberId))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE MultiGroups " _
                    & "(MultiGroupId Int identity(1,1),MultiGroupName nvarchar(255), Description   nvarchar(255),RecordStatus int ," _
                    & "CONSTRAINT MultiGroups_PK PRIMARY KEY (MultiGroupId))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE TimeZones " _
                    & "(TimeZoneId Int identity(1,1),TimeZoneName nvarchar(255),  Description   nvarchar(255)," _
                    & " SundayTiming nvarchar(255), MondayTiming  nvarchar(255) ," _
                    & " TuesdayTiming nvarchar(255),  WednesdayTiming nvarchar(255)," _
                    & " ThursdayTiming nvarchar(255) ,FridayTiming nvarchar(255)  ,SaturdayTiming nvarchar(255),  HolidayType1Timing  nvarchar(255)," _
                    & " HolidayType2Timing  nvarchar(255), HolidayType3Timing  nvarchar(255),   RecordStatus int ," _
                    & "CONSTRAINT TimeZones_PK PRIMARY KEY (TimeZoneId))"
                    MyExecuteNonQuery(cmd)

                    ' BuildingLocations and ControllerCommands are created last in this branch
                    ' rather than in alphabetical order. With no foreign keys declared, that
                    ' ordering has no effect.
                    cmd.CommandText = "Create TABLE BuildingLocations " _
                    & "(BuildingLocationId Int identity(1,1),BuildingLocationName  nvarchar(255), Type   nvarchar(255) , ParentId nvarchar(255), " _
                    & "Description nvarchar(255), RecordStatus int ," _
                    & "CONSTRAINT BuildingLocations_PK PRIMARY KEY (BuildingLocationId))"
                    MyExecuteNonQuery(cmd)
                    ' CommandContent is nvarchar(4000), the same length limit as the Oracle
                    ' VARCHAR(4000) column.
                    cmd.CommandText = "Create TABLE ControllerCommands (ControllerCommandId Int identity(1,1), ControllerId int, CommandContent  nvarchar(4000),  CreatedDate DateTime, ExecutionDate DateTime,Status int ," _
                   & "CONSTRAINT ControllerCommands_PK PRIMARY KEY (ControllerCommandId))"
                    MyExecuteNonQuery(cmd)
                ' This branch's DDL is Access/Jet SQL. Keys are AUTOINCREMENT columns declared
                ' inline as primary keys, long text uses Memo, and several flags use BIT.
                Case "319"
                    ' Jet's ALTER TABLE uses ADD COLUMN, and the new DownLoadType column is typed
                    ' NUMBER without precision.
                    cmd.CommandText = "ALTER TABLE Devices ADD Column DownLoadType Number"
                    MyExecuteNonQuery(cmd)


                    ' AUTOINCREMENT generates the key when an insert leaves it out, playing the
                    ' role of the Oracle triggers and SQL Server identity columns.
                    cmd.CommandText = "Create TABLE AccessGroupDoors ( AccessGroupDoorId   AUTOINCREMENT Not Null Primary key, AccessGroupId NUMBER,ControllerId NUMBER, DoorId NUMBER ,RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE AccessGroupMembers ( AccessGroupMemberId   AUTOINCREMENT Not Null Primary key, AccessGroupId NUMBER,EmployeeId NUMBER,RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE AccessGroups ( AccessGroupId   AUTOINCREMENT Not Null Primary key,AccessGroupName Text(255), TimeZoneId NUMBER,RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)

                    ' CloseAndReverseLock, CurrentPanel, AllPanel and IsAttendance are BIT here,
                    ' while the other branches store them as integers.
                    cmd.CommandText = "Create TABLE ControllerDoors ( ControllerDoorId   AUTOINCREMENT Not Null Primary key,ControllerId NUMBER , " _
                    & "DoorName Text(255),DoorNumber NUMBER,ValidTimeZoneId NUMBER,  NormalOpenTimeZoneId  NUMBER, LockDriveDuration NUMBER," _
                    & "  PunchInterval NUMBER,  SensorType Text(255), DoorStatusDelay NUMBER,CloseAndReverseLock  BIT,VerifyMode Text(255), DuressPassword NUMBER, EmergencyPassword NUMBER, CurrentPanel BIT ," _
                    & " AllPanel BIT, IsAttendance BIT,  RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE ControllerHolidays ( HolidayId   AUTOINCREMENT Not Null Primary key, HolidayName Text(255), HolidayTypeId NUMBER, " _
                    & "HolidayType Text(255),  HolidayDate DateTime,     IsAnnualCycle BIT," _
                    & "RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)

                    ' EventType is Memo, Jet's long-text type, standing in for the 4000-character
                    ' columns of the other branches.
                    cmd.CommandText = "Create TABLE ControllerLogs ( ControllerLogId   AUTOINCREMENT Not Null Primary key, ControllerId NUMBER, DownloadDate DateTime, LogDate DateTime, VerifyType Text(255), " _
                    & " InOutState Text(255), UserId Text(255),   EventType Memo,RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)

                    ' IsTCTIP, AutoSynchronizeDeviceTime and SwitchTwoDoorway are BIT, but
                    ' AntiPassback and Interlock stay NUMBER, as in the other branches.
                    cmd.CommandText = "Create TABLE Controllers ( ControllerId   AUTOINCREMENT Not Null Primary key, ControllerName Text(255),  Type Text(255), DoorCount Text(255), BuildingLocationId NUMBER,  IsTCTIP BIT," _
                    & " IPAddress Text(255), PortNumber Text(255) , BaudRate Text(255), SerialPortNumber Text(255), AntiPassback NUMBER, " _
                    & "Interlock NUMBER, AutoSynchronizeDeviceTime BIT, SwitchTwoDoorway BIT,LastLogDownloadDate DateTime,  RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "Create TABLE FirstCardMembers ( FirstCardMemberId   AUTOINCREMENT Not Null Primary key, FirstCardId NUMBER, EmployeeId NUMBER,  RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE FirstCards ( FirstCardId   AUTOINCREMENT Not Null Primary key, FirstCardName text(255), TimeZoneId NUMBER, DoorId NUMBER, RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)
                    ' All non-key columns except ControllerId and RecordStatus are text, mirroring
                    ' the other two branches.
                    cmd.CommandText = "Create TABLE LinkageSettings ( LinkageSettingId   AUTOINCREMENT Not Null Primary key, LinkageSettingName text(255), ControllerId NUMBER," _
                    & " EventType text(255),InAddr text(255),OutType text(255), OutAddr text(255),OutTime text(255), Reserved nvarchar(255),RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE MultiCardCombinations ( MultiCardCombinationId   AUTOINCREMENT Not Null Primary key, MultiCardCombinationName text(255), ControllerId NUMBER, DoorId NUMBER,Group1 NUMBER,Group2 NUMBER, Group3 NUMBER,Group4 NUMBER, Group5 NUMBER,RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "Create TABLE MultiGroupMembers(MultiGroupMemberId   AUTOINCREMENT Not Null Primary key, MultigroupId NUMBER, EmployeeId NUMBER, RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE MultiGroups (MultiGroupId   AUTOINCREMENT Not Null Primary key, MultiGroupName  TEXT(255), Description TEXT(255),RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)

                    ' The ten timing columns are TEXT(255), and the shared insert after this block
                    ' fills each of them with the same string.
                    cmd.CommandText = "Create TABLE TimeZones (TimeZoneId  AUTOINCREMENT Not Null Primary key, TimeZoneName  TEXT(255), Description TEXT(255),SundayTiming TEXT(255), MondayTiming TEXT(255), " _
                    & " TuesdayTiming TEXT(255) ,WednesdayTiming  TEXT(255) , ThursdayTiming  TEXT(255) , FridayTiming TEXT(255) ," _
                    & "  SaturdayTiming  TEXT(255) ,HolidayType1Timing TEXT(255),  HolidayType2Timing  TEXT(255),   HolidayType3Timing TEXT(255),   RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Create TABLE BuildingLocations (BuildingLocationId   AUTOINCREMENT Not Null Primary key, BuildingLocationName   TEXT(255), Type  TEXT(255), ParentId TEXT(255), " _
                    & " Description TEXT(255),RecordStatus NUMBER )"
                    MyExecuteNonQuery(cmd)

                    ' Uses Memo for CommandContent and DATETIME for both dates, the Jet
                    ' equivalents of the 4000-character text and date columns elsewhere.
                    cmd.CommandText = "Create TABLE ControllerCommands (ControllerCommandId   AUTOINCREMENT Not Null Primary key, ControllerId NUMBER, CommandContent   MEMO, CreatedDate DATETIME, ExecutionDate DATETIME, Status  NUMBER )"
                    MyExecuteNonQuery(cmd)

            End Select

            ' Runs for every database type after the branch above and depends on TimeZones having
            ' just been created there. TimeZoneId is left out, so the trigger, identity or
            ' AUTOINCREMENT column supplies it. In the Oracle and SQL Server branches the new
            ' empty table gives this row id 1. Each timing value is six semicolon-terminated HH:MM
            ' entries, each padded with four spaces, reading 00:00 then 23:59 then four 00:00. The
            ' same string goes into all seven weekday columns and all three holiday-type columns,
            ' with RecordStatus 1.
            cmd.CommandText = "Insert into TimeZones(TimeZoneName,Description,SundayTiming,MondayTiming,TuesdayTiming,WednesdayTiming,ThursdayTiming,FridayTiming,SaturdayTiming,HolidayType1Timing,HolidayType2Timing,HolidayType3Timing,RecordStatus)" _
                                & " values('Accessible 24 Hours','','    00:00;    23:59;    00:00;    00:00;    00:00;    00:00;','    00:00;    23:59;    00:00;    00:00;    00:00;    00:00;','    00:00;    23:59;    00:00;    00:00;    00:00;    00:00;','    00:00;    23:59;    00:00;    00:00;    00:00;    00:00;','    00:00;    23:59;    00:00;    00:00;    00:00;    00:00;','    00:00;    23:59;    00:00;    00:00;    00:00;    00:00;','    00:00;    23:59;    00:00;    00:00;    00:00;    00:00;','    00:00;    23:59;    00:00;    00:00;    00:00;    00:00;','    00:00;    23:59;    00:00;    00:00;    00:00;    00:00;','    00:00;    23:59;    00:00;    00:00;    00:00;    00:00;',1)"
            MyExecuteNonQuery(cmd)


            ' Has no Where clause, so every existing Devices row gets 1 in the column the branch
            ' just added, replacing the null it held after the ALTER.
            cmd.CommandText = "Update Devices Set DownLoadType = 1 "
            MyExecuteNonQuery(cmd)

            ' Only null ShiftGroupId values become 0; rows that already have a value keep it.
            cmd.CommandText = "Update Employees Set ShiftGroupId = 0 Where ShiftGroupId Is Null"
            MyExecuteNonQuery(cmd)

            ' Null HolidayGroup values become -1, unlike ShiftGroupId above, which gets 0.
            cmd.CommandText = "Update Employees Set HolidayGroup = -1 Where HolidayGroup Is Null"
            MyExecuteNonQuery(cmd)

            ' Replaces null Grade, and on the next line Team, with an empty string. Rows that
            ' already hold a value are skipped by the Is Null filter.
            cmd.CommandText = "Update Employees Set Grade = '' Where Grade Is Null"
            MyExecuteNonQuery(cmd)

            cmd.CommandText = "Update Employees Set Team = '' Where Team Is Null"
            MyExecuteNonQuery(cmd)

            ' SpecialEntries gets the same null-to-empty treatment for BeginTime2, and on the next
            ' statement for EndTime2.
            cmd.CommandText = "Update SpecialEntries Set BeginTime2 = '' Where BeginTime2 Is Null"
            MyExecuteNonQuery(cmd)

            cmd.CommandText = "Update SpecialEntries Set EndTime2 = '' Where EndTime2 Is Null"
            MyExecuteNonQuery(cmd)

            ' Null HolidayGroups values in Holidays become an empty string, the last data fix
            ' before the version stamp changes.
            cmd.CommandText = "Update Holidays Set HolidayGroups = '' Where HolidayGroups Is Null"
            MyExecuteNonQuery(cmd)
            ' Runs last, so the 5.6 stamp is written only after every earlier statement in this
            ' block has returned. It has no Where clause, so every MasterSettings row gets the new
            ' version.
            cmd.CommandText = "Update MasterSettings set Version='eTimeTrackLite 5.6'"
            MyExecuteNonQuery(cmd)
        End If

    End Sub

End Class
End Namespace
