' Upgrades the database schema and its data one release at a time, from version 6.0 through 6.5,
' with one shared method per step. Each method reads the Version column of MasterSettings and acts
' only when it equals the release that step expects. It then branches on DBTypeCode to issue the
' same logical schema change in one of three SQL dialects. Next it runs statements common to every
' dialect that fill the new columns or convert old values, and it writes the next version string
' last. A step whose expected version does not match does nothing, so calling the steps in
' ascending order brings a database at any of these versions up to 6.5.
Imports System.Data.OleDb
Imports eBioServerLibrary.Manage.BackUp
Imports System.Data


Namespace Manage
Partial Public Class UserManagement
    Inherits DatabaseConnection


    ''' <summary>
    ''' Moves a 6.0 database to 6.1. It creates the parallel attendance-export settings table and
    ''' two access-card tables, adds AccessCardId to VisitorLogs and a ninth data field and format
    ''' to LogRecordFormat, seeds one export row, and rewrites the Saturday labels in Categories as
    ''' lists of week numbers.
    ''' </summary>
    Public Shared Sub UPdateVersion60to61()

        setupDB()
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand


        'Getting the version of the data base
        Dim dbversion As String = ""

        cmd = New OleDbCommand
        ' Only the first row returned is read, so the version check depends on MasterSettings
        ' having a single row.
        cmd.CommandText = "select Version from MasterSettings"
        dr = MyExecuteReader(cmd)

        ' When MasterSettings has no row, dbversion stays empty, the version comparison below
        ' fails, and no statement in this step runs.
        If dr.Read() Then
            dbversion = dr("Version")
        End If

        dr.Close()

        ''Updating the 6.0 DataBase into the 6.1 Version DataBase

        If dbversion = "eTimeTrackLite 6.0" Then

            ' Each case builds the same tables and columns in a different SQL dialect, and the
            ' single command object is reused by overwriting its CommandText before each
            ' execution.
            Select Case DBTypeCode


                Case "123"
                    ' The statements in this case use Oracle syntax (VARCHAR2, NUMBER(10,0),
                    ' triggers selecting from dual). The table holds one text column per export
                    ' field, plus three reserved name/value pairs, each with a numeric on/off
                    ' flag.
                    cmd.CommandText = "CREATE TABLE PARALLELATTLOGEXPORTDETAILS(ISPARALLELDATABASEDOWLOAD  NUMBER(10,0) , DATABASETYPE VARCHAR2(255) , SERVICE VARCHAR2(255) , PORT VARCHAR2(255) , SERVERNAME VARCHAR2(255) ,DATABASENAME VARCHAR2(255) , DATABASEUSERNAME VARCHAR2(255) , DATABASEPASSWORD VARCHAR2(255) , TABLENAME VARCHAR2(255) ,DBPATH VARCHAR2(255), ATTENDANCEDATE VARCHAR2(255) ,ATTENDANCEDATEFORMAT VARCHAR2(255),EMPLOYEECODE VARCHAR2(255),COMPANY VARCHAR2(255),CATEGORY VARCHAR2(255),DEPARTMENT VARCHAR2(255),DESIGNATION VARCHAR2(255),EMPLOYEMENTTYPE VARCHAR2(255),INDATE VARCHAR2(255),INDATEFORMAT VARCHAR2(255),INTIME VARCHAR2(255),INTIMEFORMAT VARCHAR2(255),INDEVICE VARCHAR2(255),INLOCATION VARCHAR2(255),OUTDATE VARCHAR2(255),OUTDATEFORMAT VARCHAR2(255),OUTTIME VARCHAR2(255),OUTTIMEFORMAT VARCHAR2(255),OUTDEVICE VARCHAR2(255),OUTLOCATION VARCHAR2(255),STATUS VARCHAR2(255),STATUSCODE VARCHAR2(255),DURATION VARCHAR2(255),LATEBY VARCHAR2(255),EARLYBY VARCHAR2(255),OVERTIME VARCHAR2(255),ISONLEAVE VARCHAR2(255),LEAVETYPE VARCHAR2(255),ISONOD VARCHAR2(255),ODDURATION VARCHAR2(255),PUNCHRECORDS VARCHAR2(255),SHIFTNAME VARCHAR2(255),ISRESERVEDFIELD1 NUMBER(10,0) ,ISRESERVEDFIELD2 NUMBER(10,0) ,ISRESERVEDFIELD3 NUMBER(10,0), RESERVEDFIELD1 VARCHAR2(255) , RESERVEDFIELD1VALUE VARCHAR2(255) , RESERVEDFIELD2 VARCHAR2(255), RESERVEDFIELD2VALUE VARCHAR2(255),RESERVEDFIELD3 VARCHAR2(255), RESERVEDFIELD3VALUE VARCHAR2(255)) "
                    MyExecuteNonQuery(cmd)


                    cmd.CommandText = "CREATE TABLE ACCESSCARDS ( ACCESSCARDID   NUMBER(10,0) NOT NULL ENABLE, ACCESSCARDNUMBER VARCHAR2(255), ACCESSCARDNAME VARCHAR2(255), DESCRIPTION  VARCHAR2(500))"
                    MyExecuteNonQuery(cmd)

                    ' The Oracle tables have no identity column, so this trigger fills
                    ' ACCESSCARDID only when an insert leaves it null, using one more than the
                    ' current maximum. For example, with existing ids 1..7 the new row gets 8, and
                    ' on an empty table NVL turns the null MAX into 0, so the first row gets 1.
                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_ACCESSCARDS"" BEFORE insert on ""ACCESSCARDS"" for each row  WHEN (new.ACCESSCARDID IS NULL) begin SELECT (SELECT NVL(MAX(ACCESSCARDID),0)+1  FROM ACCESSCARDS) INTO :new.ACCESSCARDID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE TABLE ACCESSCARDDEVICES ( ACCESSCARDDEVICEID NUMBER(10,0) NOT NULL ENABLE,ACCESSCARDID NUMBER(10,0),DEVICEID NUMBER(10,0),  FROMDATE DATE, TODATE DATE,BEGINTIME VARCHAR2(255),ENDTIME VARCHAR2(255),TIMEZONEINDEX NUMBER(10,0))"
                    MyExecuteNonQuery(cmd)

                    ' Uses the same MAX+1 numbering as the access-card trigger, keyed on
                    ' ACCESSCARDDEVICEID.
                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_ACCESSCARDDEVICES"" BEFORE insert on ""ACCESSCARDDEVICES"" for each row  WHEN (new.ACCESSCARDDEVICEID IS NULL) begin SELECT (SELECT NVL(MAX(ACCESSCARDDEVICEID),0)+1  FROM ACCESSCARDDEVICES) INTO :new.ACCESSCARDDEVICEID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)


                    ' Oracle wraps added columns in parentheses; the other dialects list them bare
                    ' after ADD.
                    cmd.CommandText = "ALTER TABLE VISITORLOGS ADD ( ACCESSCARDID  NUMBER(10,0))"
                    MyExecuteNonQuery(cmd)


                    cmd.CommandText = "ALTER TABLE LOGRECORDFORMAT ADD ( DATAFIELD9  VARCHAR2(255) , FORMAT9 VARCHAR2(255) )"
                    MyExecuteNonQuery(cmd)


                ' The statements in this case use SQL Server syntax. identity(1,1) numbers rows
                ' from 1 in steps of 1, so no trigger is created here.
                Case "789"

                    cmd.CommandText = "Create Table ParallelAttLogExportDetails(IsParallelDatabaseDowload  INT , DatabaseType NVARCHAR(255) , Service NVARCHAR(255) , Port NVARCHAR(255) , ServerName NVARCHAR(255) ,DatabaseName NVARCHAR(255) , DatabaseUserName NVARCHAR(255) , DatabasePassword NVARCHAR(255) , TableName NVARCHAR(255) ,DBPath NVARCHAR(255), AttendanceDate NVARCHAR(255) ,AttendanceDateFormat NVARCHAR(255) ,EmployeeCode NVARCHAR(255) ,Company NVARCHAR(255) ,Category NVARCHAR(255) ,Department NVARCHAR(255) ,Designation NVARCHAR(255) ,EmployementType NVARCHAR(255) ,InDate NVARCHAR(255) ,InDateFormat NVARCHAR(255) ,InTime NVARCHAR(255) ,InTimeFormat NVARCHAR(255) ,InDevice NVARCHAR(255) ,InLocation NVARCHAR(255) ,OutDate NVARCHAR(255) ,OutDateFormat NVARCHAR(255) ,OutTime NVARCHAR(255) ,OutTimeFormat NVARCHAR(255) ,OutDevice NVARCHAR(255) ,OutLocation NVARCHAR(255) ,Status NVARCHAR(255) ,StatusCode NVARCHAR(255) ,Duration NVARCHAR(255) ,LateBy NVARCHAR(255) ,EarlyBy NVARCHAR(255) ,OverTime NVARCHAR(255) ,IsOnLeave NVARCHAR(255) ,LeaveType NVARCHAR(255) ,IsOnOD NVARCHAR(255) ,ODDuration NVARCHAR(255) ,PunchRecords NVARCHAR(255) ,ShiftName NVARCHAR(255) , IsReservedField1 INT ,IsReservedField2 INT ,IsReservedField3 INT, ReservedField1 NVARCHAR(255) , ReservedField1Value NVARCHAR(255) , ReservedField2 NVARCHAR(255), ReservedField2Value NVARCHAR(255),ReservedField3 NVARCHAR(255), ReservedField3Value NVARCHAR(255))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE TABLE AccessCards ( AccessCardId   Int identity(1,1), AccessCardNumber nvarchar(255), AccessCardName nvarchar(255), Description  nvarchar(500),CONSTRAINT AccessCards_PK PRIMARY KEY (AccessCardId))"
                    MyExecuteNonQuery(cmd)


                    cmd.CommandText = "CREATE TABLE AccessCardDevices ( AccessCardDeviceId Int identity(1,1),AccessCardId Int,DeviceId Int,  FromDate DateTime, Todate DateTime,BeginTime nvarchar(255),EndTime nvarchar(255),TimeZoneIndex Int,CONSTRAINT AccessCardDevices_PK PRIMARY KEY (AccessCardDeviceId))"
                    MyExecuteNonQuery(cmd)


                    cmd.CommandText = "ALTER TABLE VisitorLogs ADD   AccessCardId int "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE LogRecordFormat ADD   DataField9 nvarchar(255) ,Format9 nvarchar(255)"
                    MyExecuteNonQuery(cmd)


                ' The statements in this case use Access/Jet types: AUTOINCREMENT keys and Text(n)
                ' columns. Description is capped at 255 characters here, against 500 in the other
                ' two dialects.
                Case "319"

                    cmd.CommandText = "Create Table ParallelAttLogExportDetails(IsParallelDatabaseDowload  Number , DatabaseType Text (255) , Service Text (255) , Port Text (255) , ServerName Text (255) ,DatabaseName Text (255) , DatabaseUserName Text (255) , DatabasePassword Text (255) , TableName Text (255) ,DBPath Text (255) , AttendanceDate Text (255) ,AttendanceDateFormat Text (255) ,EmployeeCode Text (255) ,Company Text (255) ,Category Text (255) ,Department Text (255) ,Designation Text (255) ,EmployementType Text (255) ,InDate Text (255) ,InDateFormat Text (255) ,InTime Text (255) ,InTimeFormat Text (255) ,InDevice Text (255) ,InLocation Text (255) ,OutDate Text (255) ,OutDateFormat Text (255) ,OutTime Text (255) ,OutTimeFormat Text (255) ,OutDevice Text (255) ,OutLocation Text (255) ,Status Text (255)  ,StatusCode Text (255) ,Duration Text (255) ,LateBy Text (255) ,EarlyBy Text (255) ,OverTime Text (255) ,IsOnLeave Text (255) ,LeaveType Text (255) ,IsOnOD Text (255) ,ODDuration Text (255) ,PunchRecords Text (255) ,ShiftName Text (255) ,IsReservedField1 Number ,IsReservedField2 Number ,IsReservedField3 Number, ReservedField1 Text (255) , ReservedField1Value Text(255) , ReservedField2 Text(255), ReservedField2Value Text(255),ReservedField3 Text(255), ReservedField3Value Text(255))  "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE TABLE AccessCards ( AccessCardId   AUTOINCREMENT Not Null Primary key, AccessCardNumber Text (255), AccessCardName Text (255), Description  Text (255))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "CREATE TABLE AccessCardDevices ( AccessCardDeviceId   AUTOINCREMENT Not Null Primary key,AccessCardId Number,DeviceId Number,  FromDate DateTime, Todate DateTime,BeginTime Text (255),EndTime Text (255),TimeZoneIndex Number)"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE VisitorLogs ADD   AccessCardId int "
                    MyExecuteNonQuery(cmd)

                    ' The Jet form names the ADD COLUMN keyword explicitly before the two new
                    ' fields.
                    cmd.CommandText = "ALTER TABLE LogRecordFormat ADD  Column DataField9 text(255) ,Format9 text(255)"
                    MyExecuteNonQuery(cmd)

            End Select


            'adding the records to the Parallel AttLogs Export Table 

            cmd.CommandText = "Insert Into ParallelAttLogExportDetails(IsParallelDatabaseDowload,DatabaseType,Service,Port,ServerName,DatabaseName,DatabaseUserName,DatabasePassword,TableName,DBPath,AttendanceDate,AttendanceDateFormat,EmployeeCode,Company,Category,Department,Designation,EmployementType,InDate,InDateFormat,InTime,InTimeFormat,InDevice,InLocation,OutDate,OutDateFormat,OutTime,OutTimeFormat,OutDevice,OutLocation,Status,StatusCode,Duration,LateBy,EarlyBy,OverTime,IsOnLeave,LeaveType,IsOnOD,ODDuration,PunchRecords,ShiftName,IsReservedField1,IsReservedField2,IsReservedField3,ReservedField1,ReservedField1Value,ReservedField2,ReservedField2Value,ReservedField3,ReservedField3Value) values('0','Oracle','XE','1521','Localhost',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ',' ','0','0','0',' ',' ',' ',' ',' ',' ')"
            ' The insert runs after the dialect branch, so the table exists whichever case created
            ' it. The seeded row carries flag '0', database type Oracle, service XE, port 1521,
            ' server Localhost, a single space in every other text field, and '0' in the three
            ' reserved flags.
            MyExecuteNonQuery(cmd)

            ' This gives every existing visitor log the value 0 in the new column instead of
            ' leaving it NULL. The string '0' relies on the database converting it to the numeric
            ' column type.
            cmd.CommandText = "Update  VisitorLogs set AccessCardId='0'"
            MyExecuteNonQuery(cmd)

            ''Converting the WhichSaturday values of the 'Categories' Table

            Dim cmdCategoriesSaturdayDATA As OleDbCommand = New OleDbCommand
            ' Reads every category so that its old Saturday label can be rewritten in the
            ' comma-separated week-number form.
            cmdCategoriesSaturdayDATA.CommandText = "select CategoryId,WhichSaturday from Categories"

            Dim dr1 As OleDbDataReader

            Dim WhichSaturday As String = ""
            Dim CategoryID As Integer = 0

            dr1 = MyExecuteReader(cmdCategoriesSaturdayDATA)


            ' Each row is read and, when its label matches, updated immediately, while the reader
            ' is still open on Categories.
            While (dr1.Read())

                WhichSaturday = dr1("WhichSaturday").ToString()
                CategoryID = dr1("CategoryId")

                Dim cmd1 As OleDbCommand = New OleDbCommand

                ' The rewritten form lists the Saturdays of the month by number, and each number
                ' is followed by a comma. A label matching none of the eight branches, including
                ' an already converted value such as '1,3,5,', is left unchanged.
                If WhichSaturday = "Every" Then
                    cmd1.CommandText = "Update Categories  set WhichSaturday='1,2,3,4,5,' where CategoryId=" & CategoryID
                    MyExecuteNonQuery(cmd1)

                ElseIf WhichSaturday = "Alt(2,4)" Then
                    ' Worked case: a category with label Alt(2,4) becomes '2,4,', meaning the
                    ' second and fourth Saturdays. A value of Every becomes all five week numbers.
                    cmd1.CommandText = "Update Categories  set WhichSaturday='2,4,' where CategoryId=" & CategoryID
                    MyExecuteNonQuery(cmd1)

                ElseIf WhichSaturday = "Alt(1,3,5)" Then
                    cmd1.CommandText = "Update Categories  set WhichSaturday='1,3,5,' where CategoryId=" & CategoryID
                    MyExecuteNonQuery(cmd1)

                ElseIf WhichSaturday = "1st" Then
                    cmd1.CommandText = "Update Categories  set WhichSaturday='1,' where CategoryId=" & CategoryID
                    MyExecuteNonQuery(cmd1)

                ElseIf WhichSaturday = "2nd" Then
                    cmd1.CommandText = "Update Categories  set WhichSaturday='2,' where CategoryId=" & CategoryID
                    MyExecuteNonQuery(cmd1)

                ElseIf WhichSaturday = "3rd" Then
                    cmd1.CommandText = "Update Categories  set WhichSaturday='3,' where CategoryId=" & CategoryID
                    MyExecuteNonQuery(cmd1)


                ElseIf WhichSaturday = "4th" Then
                    cmd1.CommandText = "Update Categories  set WhichSaturday='4,' where CategoryId=" & CategoryID
                    MyExecuteNonQuery(cmd1)

                ElseIf WhichSaturday = "5th" Then
                    cmd1.CommandText = "Update Categories  set WhichSaturday='5,' where CategoryId=" & CategoryID
                    MyExecuteNonQuery(cmd1)
                End If

                ' A fresh command is built and disposed for each row, so no CommandText carries
                ' over between categories.
                cmd1.Dispose()

            End While

            ' The reader is closed only after the last category has been processed.
            dr1.Close()


            ' The new version is written only after every earlier statement in this step has been
            ' issued. The next step reads this exact string.
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 6.1'"
            MyExecuteNonQuery(cmd)

        End If


    End Sub


    ''' <summary>
    ''' Moves a 6.1 database to 6.2 by adding a 50-character LastModifiedBy column to Employees,
    ''' EmployeeShift, LeaveEntries and SpecialEntries, then filling it with an empty string on
    ''' every existing row.
    ''' </summary>
    Public Shared Sub UPdateVersion61to62()

        setupDB()
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand


        'Getting the version of the data base
        Dim dbversion As String = ""

        cmd = New OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dr = MyExecuteReader(cmd)

        If dr.Read() Then
            dbversion = dr("Version")
        End If

        dr.Close()

        ''Updating the 6.1 DataBase into the 6.2 Version DataBase

        If dbversion = "eTimeTrackLite 6.1" Then

            ' The three cases add the same four columns; only the type names and the parenthesized
            ' Oracle ADD form differ.
            Select Case DBTypeCode

                Case "123"

                    cmd.CommandText = "ALTER TABLE EMPLOYEES ADD ( LASTMODIFIEDBY  VARCHAR2(50))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE EMPLOYEESHIFT ADD ( LASTMODIFIEDBY  VARCHAR2(50))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE LEAVEENTRIES ADD ( LASTMODIFIEDBY  VARCHAR2(50))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE SPECIALENTRIES ADD ( LASTMODIFIEDBY  VARCHAR2(50))"
                    MyExecuteNonQuery(cmd)

                Case "789"

                    cmd.CommandText = "ALTER TABLE Employees ADD   LastModifiedBy nvarchar(50) "
                    MyExecuteNonQuery(cmd)


                    cmd.CommandText = "ALTER TABLE EmployeeShift ADD   LastModifiedBy nvarchar(50) "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE LeaveEntries ADD   LastModifiedBy nvarchar(50) "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE SpecialEntries ADD   LastModifiedBy nvarchar(50) "
                    MyExecuteNonQuery(cmd)

                Case "319"

                    cmd.CommandText = "ALTER TABLE Employees ADD LastModifiedBy text(50) "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE EmployeeShift ADD LastModifiedBy text(50) "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE LeaveEntries ADD LastModifiedBy text(50) "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE SpecialEntries ADD  LastModifiedBy text(50) "
                    MyExecuteNonQuery(cmd)

            End Select

            ' These updates run for every dialect after the columns exist. On a database that
            ' stores '' as NULL, such as Oracle, the rows still end up NULL.
            cmd.CommandText = "Update  Employees set LastModifiedBy=''"
            MyExecuteNonQuery(cmd)

            cmd.CommandText = "Update  EmployeeShift set LastModifiedBy=''"
            MyExecuteNonQuery(cmd)

            cmd.CommandText = "Update  LeaveEntries set LastModifiedBy=''"
            MyExecuteNonQuery(cmd)

            cmd.CommandText = "Update  SpecialEntries set LastModifiedBy=''"
            MyExecuteNonQuery(cmd)


            ' The version advances to 6.2 only after all four columns have been added and cleared.
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 6.2'"
            MyExecuteNonQuery(cmd)

        End If

    End Sub

    ''' <summary>
    ''' Moves a 6.2 database to 6.3 by creating a DeviceErrorMessages table that holds a serial
    ''' number, an error message, a log stream and a creation date as text.
    ''' </summary>
    Public Shared Sub UPdateVersion62to63()

        setupDB()
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand


        'Getting the version of the data base
        Dim dbversion As String = ""

        cmd = New OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dr = MyExecuteReader(cmd)

        If dr.Read() Then
            dbversion = dr("Version")
        End If

        dr.Close()

        ''Updating the 6.2 DataBase into the 6.3 Version DataBase

        If dbversion = "eTimeTrackLite 6.2" Then

            Select Case DBTypeCode

                Case "123"

                    ' The column widths differ by dialect. LogStream holds 3000 characters here,
                    ' 4000 under SQL Server and 255 under Jet, so anything written to it must fit
                    ' the width of the database in use.
                    cmd.CommandText = "CREATE TABLE DEVICEERRORMESSAGES ( DEVICEERRORMESSAGEID   NUMBER(10,0) NOT NULL ENABLE, SERIALNUMBER VARCHAR2(255), ERRORMESSAGE VARCHAR2(255), LOGSTREAM  VARCHAR2(3000), CREATEDDATE VARCHAR2(255))"
                    MyExecuteNonQuery(cmd)

                    ' New rows get one more than the current maximum DEVICEERRORMESSAGEID, the
                    ' same numbering used for the access-card tables.
                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_DEVICEERRORMESSAGES"" BEFORE insert on ""DEVICEERRORMESSAGES"" for each row  WHEN (new.DEVICEERRORMESSAGEID IS NULL) begin SELECT (SELECT NVL(MAX(DEVICEERRORMESSAGEID),0)+1  FROM DEVICEERRORMESSAGES) INTO :new.DEVICEERRORMESSAGEID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)

                Case "789"

                    ' Here SerialNumber and CreatedDate are 50 characters and ErrorMessage is 500,
                    ' narrower or wider than the 255 used by the other dialects.
                    cmd.CommandText = "CREATE TABLE DeviceErrorMessages ( DeviceErrorMessageId   Int identity(1,1), SerialNumber nvarchar(50), ErrorMessage nvarchar(500), LogStream  nvarchar(4000), CreatedDate  nvarchar(50) CONSTRAINT DeviceErrorMessages_PK PRIMARY KEY (DeviceErrorMessageId))"
                    MyExecuteNonQuery(cmd)

                Case "319"

                    ' Under Jet every text column, including LogStream, is limited to 255
                    ' characters.
                    cmd.CommandText = "CREATE TABLE DeviceErrorMessages ( DeviceErrorMessageId   AUTOINCREMENT Not Null Primary key, SerialNumber Text (255), ErrorMessage Text (255), LogStream  Text (255), CreatedDate  Text (255))"
                    MyExecuteNonQuery(cmd)

            End Select

            ' This step adds no data, so the version bump directly follows the table creation.
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 6.3'"
            MyExecuteNonQuery(cmd)

        End If

    End Sub

    ''' <summary>
    ''' Moves a 6.3 database to 6.4 by adding half-day rules to Categories. Two flags mark a half
    ''' day for late coming or early going, and two text fields hold the minute thresholds; every
    ''' existing category is then set to off with threshold '0'.
    ''' </summary>
    Public Shared Sub UPdateVersion63to64()

        setupDB()
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand


        'Getting the version of the data base
        Dim dbversion As String = ""

        cmd = New OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dr = MyExecuteReader(cmd)

        If dr.Read() Then
            dbversion = dr("Version")
        End If

        dr.Close()


        ''Updating the 6.3 DataBase into the 6.4 Version DataBase

        If dbversion = "eTimeTrackLite 6.3" Then

            Select Case DBTypeCode

                Case "123"

                    ' In the Oracle and SQL Server forms the two flags are integer columns and the
                    ' minute thresholds are 255-character text.
                    cmd.CommandText = "ALTER TABLE CATEGORIES ADD ( MARKHALFDAYFORLATE NUMBER(10,0) ,MARKHALFDAYFOREARLYGOING NUMBER(10,0) ,HALFDAYLATEBYMINS VARCHAR2(255) ,HALFDAYEARLYGOINGMINS VARCHAR2(255))"
                    MyExecuteNonQuery(cmd)

                Case "789"

                    cmd.CommandText = "ALTER TABLE Categories ADD MarkHalfDayForLate int NULL,MarkHalfdayForEarlyGoing int NULL,HalfDayLateByMins nvarchar(255) NULL,HalfDayEarlyGoingMins nvarchar(255) NULL"
                    MyExecuteNonQuery(cmd)


                Case "319"

                    ' Jet stores the flags as YesNo and the thresholds as Text(25), so the
                    ' threshold text is much shorter on this dialect.
                    cmd.CommandText = "ALTER TABLE Categories ADD MarkHalfDayForLate YesNo,MarkHalfdayForEarlyGoing YesNo,HalfDayLateByMins Text(25),HalfDayEarlyGoingMins Text(25)"
                    MyExecuteNonQuery(cmd)

            End Select

            ' A second switch on the same type code sets the defaults once all new columns exist.
            ' The thresholds are quoted because they are stored as text.
            Select Case DBTypeCode

                Case "123"

                    cmd.CommandText = "Update CATEGORIES SET MARKHALFDAYFORLATE = 0 ,MARKHALFDAYFOREARLYGOING = 0 ,HALFDAYLATEBYMINS = '0' ,HALFDAYEARLYGOINGMINS = '0' "
                    MyExecuteNonQuery(cmd)

                Case "789"

                    cmd.CommandText = "Update Categories set MarkHalfDayForLate=0,MarkHalfdayForEarlyGoing = 0,HalfDayLateByMins = '0',HalfDayEarlyGoingMins = '0'"
                    MyExecuteNonQuery(cmd)

                Case "319"

                    ' This statement is identical to the previous case. In a Jet YesNo column the
                    ' value 0 means No.
                    cmd.CommandText = "Update Categories set MarkHalfDayForLate=0,MarkHalfdayForEarlyGoing = 0,HalfDayLateByMins = '0',HalfDayEarlyGoingMins = '0'"
                    MyExecuteNonQuery(cmd)

            End Select

            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 6.4'"
            MyExecuteNonQuery(cmd)

        End If

    End Sub


    ''' <summary>
    ''' Moves a 6.4 database to 6.5 by adding a subject and a body for the half-day memo to
    ''' MasterSettings and filling both with default wording.
    ''' </summary>
    Public Shared Sub UPdateVersion64to65()

        setupDB()
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand


        'Getting the version of the data base
        Dim dbversion As String = ""

        cmd = New OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dr = MyExecuteReader(cmd)

        If dr.Read() Then
            dbversion = dr("Version")
        End If

        dr.Close()


        ''Updating the 6.4 DataBase into the 6.5 Version DataBase

        If dbversion = "eTimeTrackLite 6.4" Then

            Select Case DBTypeCode

                Case "123"

                    ' Both memo fields allow up to 4000 characters in the Oracle and SQL Server
                    ' forms.
                    cmd.CommandText = "ALTER TABLE MASTERSETTINGS ADD (MEMOHALFDAYFORLATEEARLYSUBJECT VARCHAR2(4000) ,MEMOHALFDAYFORLATEEARLYTEXT VARCHAR2(4000))"
                    MyExecuteNonQuery(cmd)

                Case "789"

                    cmd.CommandText = "ALTER TABLE MasterSettings ADD MemoHalfDayForLateEarlySubject nvarchar(4000) NULL,MemoHalfDayForLateEarlyText nvarchar(4000) NULL"
                    MyExecuteNonQuery(cmd)


                Case "319"

                    ' Jet uses the memo type, which has no stated length, for both fields.
                    cmd.CommandText = "ALTER TABLE MasterSettings ADD MemoHalfDayForLateEarlySubject memo,MemoHalfDayForLateEarlyText memo"
                    MyExecuteNonQuery(cmd)

            End Select

            ' This sets the default memo on every MasterSettings row. The text sits inside
            ' single-quoted SQL literals, so any apostrophe added to the wording must be doubled.
            cmd.CommandText = "Update MASTERSETTINGS SET " & _
                              "MEMOHALFDAYFORLATEEARLYSUBJECT = 'HALF DAY FOR LATE-COMING/EARLY-GOING NOTICE/MEMO.'," & _
                              "MEMOHALFDAYFORLATEEARLYTEXT = 'It has been observed from the Attendance Record that you were late coming/early going unauthorisedly i.e. without permission on below said attendance date. Hence, we have marked you as Half day.' "
            MyExecuteNonQuery(cmd)

            ' As in the other steps, the version string is written last, and it is the value a
            ' later step would compare against.
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 6.5'"
            MyExecuteNonQuery(cmd)

        End If

    End Sub


End Class
End Namespace
