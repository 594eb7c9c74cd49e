' Migrates an existing database schema forward one release at a time, from 5.6 up to 6.0, through
' four shared steps on the partial UserManagement class. Each step reads the stored version string
' from MasterSettings and returns at once unless it equals that step's source version. So the
' steps must be called in ascending order, and calling one out of order does nothing. Inside a
' step, one reused OleDbCommand issues DDL chosen by DBTypeCode, then dialect-neutral UPDATEs that
' backfill the new columns. Last, it writes the next version string.
Imports System.Data.OleDb
Imports System.Threading
Namespace Manage
    Partial Public Class UserManagement
        Inherits DatabaseConnection

        ''' <summary>
        ''' Moves 5.6 to 5.7. It adds three text columns to LogRecordFormat, creates the
        ''' DeviceGreetings and EmployeesGreetings tables, blanks the new columns, and stamps
        ''' version 5.7.
        ''' </summary>
        Public Shared Sub UPdateVersion56to57()
            setupDB()
            Dim reader As OleDbDataReader
            Dim comm As OleDbCommand
            Dim MVersion As String
            MVersion = ""
            comm = New OleDbCommand

            ' Only the first row returned is read. If MasterSettings is empty, MVersion keeps its
            ' initial "" and the version check below exits.
            comm.CommandText = "select Version from MasterSettings"
            reader = MyExecuteReader(comm)
            If reader.Read Then
                MVersion = reader.Item("Version")
            End If
            reader.Close()
            ' This exact string comparison is the guard that makes the step run only once. After
            ' the final UPDATE writes "eTimeTrackLite 5.7", a second call finds a different
            ' version and exits without touching the schema.
            If MVersion <> "eTimeTrackLite 5.6" Then
                Exit Sub
            End If

            ' Each branch writes the same logical change in a different SQL dialect. When
            ' DBTypeCode matches none of the three codes, no DDL runs, but the UPDATE statements
            ' after End Select still execute.
            Select Case DBTypeCode
                Case "123"


                    ' This branch uses Oracle-style syntax: a parenthesised column list in ALTER
                    ' TABLE ADD, VARCHAR2 types, and the trigger-based keys below.
                    comm.CommandText = "ALTER TABLE LOGRECORDFORMAT ADD " & _
                            "(  DATAFIELD8 varchar2(255) , " & _
                            "FORMAT8 varchar2(255), " & _
                            "PREFIXFILENAME varchar2(255))"
                    MyExecuteNonQuery(comm)

                    ' The primary key column has no built-in auto-increment here. The BEFORE
                    ' INSERT trigger created next supplies its value.
                    comm.CommandText = "CREATE TABLE EMPLOYEESGREETINGS ( EMPLOYEESGREETINGID NUMBER(10,0) NOT NULL ENABLE ," & _
                    "EMPLOYEECODEINDEVICE VARCHAR(255), " & _
                            "DEVICEGREETINGID NUMBER(10,0) ,CONSTRAINT EMPLOYEESGREETINGS_PK PRIMARY KEY (EMPLOYEESGREETINGID))"
                    MyExecuteNonQuery(comm)


                    ' When an insert leaves EMPLOYEESGREETINGID null, the trigger fills it with
                    ' MAX+1 over the existing rows, and NVL turns an empty table's MAX into 0. For
                    ' example, with ids 1, 2 and 5 present the new row gets 6, and in an empty
                    ' table the first row gets 1.
                    comm.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_EMPLOYEESGREETINGS"" BEFORE insert on ""EMPLOYEESGREETINGS"" for each row  WHEN (new.EMPLOYEESGREETINGID IS NULL) begin SELECT (SELECT NVL(MAX(EMPLOYEESGREETINGID),0)+1  FROM EMPLOYEESGREETINGS) INTO :new.EMPLOYEESGREETINGID FROM   dual; end;"
                    MyExecuteNonQuery(comm)
                    ' The trigger is explicitly enabled right after being created or replaced.
                    comm.CommandText = "ALTER TRIGGER  ""TGR_EMPLOYEESGREETINGS"" ENABLE"
                    MyExecuteNonQuery(comm)

                    ' DEVICEGREETINGS goes through the same pattern: a table with a NOT NULL
                    ' numeric key, then a MAX+1 trigger and an explicit ENABLE.
                    comm.CommandText = "CREATE TABLE DEVICEGREETINGS ( DEVICEGREETINGID NUMBER(10,0) NOT NULL ENABLE ,GREETINGTYPE VARCHAR(255), " & _
                                "STARTTIME DATE , CONTENT VARCHAR(255), VALIDMINUTES NUMBER(10,0),DEVICEID NUMBER(10,0),CONSTRAINT DEVICEGREETINGS_PK PRIMARY KEY (DEVICEGREETINGID))"
                    MyExecuteNonQuery(comm)


                    comm.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_DEVICEGREETINGS"" BEFORE insert on ""DEVICEGREETINGS"" for each row  WHEN (new.DEVICEGREETINGID IS NULL) begin SELECT (SELECT NVL(MAX(DEVICEGREETINGID),0)+1  FROM DEVICEGREETINGS) INTO :new.DEVICEGREETINGID FROM   dual; end;"
                    MyExecuteNonQuery(comm)
                    comm.CommandText = "ALTER TRIGGER  ""TGR_DEVICEGREETINGS"" ENABLE"
                    MyExecuteNonQuery(comm)

                ' This branch uses SQL Server-style syntax. Keys come from identity(1,1), so no
                ' triggers are needed.
                Case "789"

                    comm.CommandText = "ALTER TABLE LogRecordFormat ADD  " & _
                            " DataField8 nvarchar(255) ,Format8 nvarchar(255), PrefixFileName nvarchar(255)"
                    MyExecuteNonQuery(comm)

                    ' Unlike the other two branches, this one creates DeviceGreetings before
                    ' EmployeesGreetings. No foreign key links the tables, so the order has no
                    ' effect on success.
                    comm.CommandText = "Create TABLE DeviceGreetings (DeviceGreetingId Int identity(1,1)," & _
                    "GreetingType nvarchar(255),StartTime DateTime, ValidMinutes int,DeviceId int, Content nvarchar(255), CONSTRAINT DeviceGreetings_PK PRIMARY KEY (DeviceGreetingId))"
                    MyExecuteNonQuery(comm)
                    comm.CommandText = "Create TABLE EmployeesGreetings (EmployeesGreetingId Int identity(1,1)," & _
                    "EmployeeCodeInDevice nvarchar(255), DeviceGreetingId int,CONSTRAINT EmployeesGreetings_PK PRIMARY KEY (EmployeesGreetingId))"
                    MyExecuteNonQuery(comm)
                    
                ' This branch uses Access/Jet-style syntax, with text(n), NUMBER, AUTOINCREMENT
                ' and the COLUMN keyword after ADD.
                Case "319"

                    comm.CommandText = "ALTER TABLE LogRecordFormat ADD  " & _
                        "Column DataField8 Text(255) ,Format8 text(255), PrefixFileName text(255) "
                    MyExecuteNonQuery(comm)
                    ' AUTOINCREMENT together with an inline Primary key makes the database number
                    ' rows itself, so no named constraint or trigger is needed.
                    comm.CommandText = "Create TABLE DeviceGreetings ( DeviceGreetingId   AUTOINCREMENT Not Null Primary key, " & _
                    "GreetingType text(255),StartTime Datetime, ValidMinutes NUMBER, DeviceId NUMBER , Content text(255))"
                    MyExecuteNonQuery(comm)
                    comm.CommandText = "Create TABLE EmployeesGreetings ( EmployeesGreetingId   AUTOINCREMENT Not Null Primary key, " & _
                    "EmployeeCodeInDevice text(255), DeviceGreetingId NUMBER)"
                    MyExecuteNonQuery(comm)

            End Select
           


            ' Existing LogRecordFormat rows get '' instead of NULL in the three new columns. This
            ' statement has no WHERE clause, so every row is overwritten.
            comm.CommandText = "Update LogRecordFormat set DataField8='',Format8='',PrefixFileName=''"
            MyExecuteNonQuery(comm)

            ' Stamping the version last means the stored version advances only after every earlier
            ' statement in this step has been issued. The guard at the top of the next step
            ' depends on this exact string.
            comm.CommandText = "Update MasterSettings set Version='eTimeTrackLite 5.7'"
            MyExecuteNonQuery(comm)

        End Sub

        ''' <summary>
        ''' Moves 5.7 to 5.8. It adds a Timezone column to Devices and three floating flags to
        ''' SalaryStructures, backfills them, and stamps version 5.8.
        ''' </summary>
        Public Shared Sub UPdateVersion57to58()
            setupDB()
            Dim reader As OleDbDataReader
            Dim comm As OleDbCommand
            Dim MVersion As String
            MVersion = ""
            comm = New OleDbCommand

            comm.CommandText = "select Version from MasterSettings"
            reader = MyExecuteReader(comm)
            If reader.Read Then
                MVersion = reader.Item("Version")
            End If
            reader.Close()
            If MVersion <> "eTimeTrackLite 5.7" Then
                Exit Sub
            End If

            ' The flag column type differs by branch: NUMBER(10,0) in the Oracle-style branch, int
            ' in the identity branch, and bit in the Jet-style branch. The later UPDATE writes 0,
            ' which all three accept.
            Select Case DBTypeCode
                Case "123"
                    comm.CommandText = "ALTER TABLE DEVICES ADD ( TIMEZONE  VARCHAR2(50) )"
                    MyExecuteNonQuery(comm)

                    ' The three flags are added in one ALTER statement, so in this dialect they
                    ' all succeed or fail together.
                    comm.CommandText = "ALTER TABLE SALARYSTRUCTURES ADD ( " & _
                    " ISPFFLOATING NUMBER(10,0) , ISESICFLOATING NUMBER(10,0), ISPTFLOATING NUMBER(10,0))"
                    MyExecuteNonQuery(comm)

                Case "789"
                    comm.CommandText = "ALTER TABLE Devices ADD  " & _
                           " Timezone nvarchar(50) "
                    MyExecuteNonQuery(comm)

                    comm.CommandText = "ALTER TABLE SalaryStructures ADD  " & _
                           " IsPFFloating int ,IsESICFloating int, IsPTFloating int"
                    MyExecuteNonQuery(comm)

                Case "319"
                    comm.CommandText = "ALTER TABLE Devices ADD  " & _
                            "Column Timezone text(50)"
                    MyExecuteNonQuery(comm)
                    ' COLUMN appears once before the first name and applies to the whole
                    ' comma-separated list.
                    comm.CommandText = "ALTER TABLE SalaryStructures ADD  " & _
                            "Column IsPFFloating bit,IsESICFloating bit, IsPTFloating bit"
                    MyExecuteNonQuery(comm)

            End Select

            ' This sets all three flags to 0 on every existing salary structure, so old rows hold
            ' a definite value instead of NULL.
            comm.CommandText = "Update SalaryStructures set IsPFFloating=0,IsESICFloating=0,IsPTFloating=0"
            MyExecuteNonQuery(comm)

            ' Every device gets the literal text '330' as its timezone. The column is a string
            ' type in all branches, so the value is stored as text, not as a number.
            comm.CommandText = "Update Devices set Timezone='330'"
            MyExecuteNonQuery(comm)

            ' The stored version becomes the guard value that UPdateVersion58to59 requires.
            comm.CommandText = "Update MasterSettings set Version='eTimeTrackLite 5.8'"
            MyExecuteNonQuery(comm)

        End Sub

        ''' <summary>
        ''' Moves 5.8 to 5.9. It adds device location and timeout columns and an employee roster
        ''' reference, then creates three shift-rotation tables. After that it backfills defaults
        ''' and stamps version 5.9.
        ''' </summary>
        Public Shared Sub UPdateVersion58to59()
            setupDB()
            Dim reader As OleDbDataReader
            Dim comm As OleDbCommand
            Dim MVersion As String
            MVersion = ""
            comm = New OleDbCommand

            comm.CommandText = "select Version from MasterSettings"
            reader = MyExecuteReader(comm)
            If reader.Read Then
                MVersion = reader.Item("Version")
            End If
            reader.Close()
            If MVersion <> "eTimeTrackLite 5.8" Then
                Exit Sub
            End If

            Select Case DBTypeCode
                Case "123"
                    ' In this branch DEVICELOCATION and TIMEOUT are added by two separate ALTER
                    ' statements, while the other branches also use two.
                    comm.CommandText = "ALTER TABLE DEVICES ADD ( DEVICELOCATION  VARCHAR2(50) )"
                    MyExecuteNonQuery(comm)

                    comm.CommandText = "ALTER TABLE DEVICES ADD ( TIMEOUT  VARCHAR2(50) )"
                    MyExecuteNonQuery(comm)

                    ' SHIFTROSTERID on EMPLOYEES is backfilled to 0 after End Select.
                    comm.CommandText = "ALTER TABLE EMPLOYEES ADD ( " & _
                    "SHIFTROSTERID  NUMBER(10,0))"
                    MyExecuteNonQuery(comm)

                    ' A rotation master holds a name, a begin and end date, a type, and 31
                    ' numbered DAYn/SHIFTIDn pairs (1 through 31), plus weekly-off settings and a
                    ' record status. Each pair sits in its own column rather than in a child
                    ' table, so the column count is fixed at 31 pairs.
                    comm.CommandText = "CREATE  TABLE  SHIFTROTATIONMASTERS (" & _
                                "SHIFTROTATIONMASTERID NUMBER(10,0) NOT NULL ENABLE," & _
                                "SHIFTROTATIONMASTERNAME VARCHAR2(50),BEGINDAY DATE , " & _
                                " ENDDAY DATE,SHIFTROTATIONTYPE VARCHAR2(50), DAY1 VARCHAR2(50), SHIFTID1 NUMBER(10,0)," & _
                                "DAY2 VARCHAR2(50), SHIFTID2 NUMBER(10,0),DAY3 VARCHAR2(50), SHIFTID3 NUMBER(10,0)," & _
                                "DAY4 VARCHAR2(50), SHIFTID4 NUMBER(10,0),DAY5 VARCHAR2(50), SHIFTID5 NUMBER(10,0)," & _
                                "DAY6 VARCHAR2(50), SHIFTID6 NUMBER(10,0),DAY7 VARCHAR2(50), SHIFTID7 NUMBER(10,0)," & _
                                "DAY8 VARCHAR2(50), SHIFTID8 NUMBER(10,0),DAY9 VARCHAR2(50), SHIFTID9 NUMBER(10,0)," & _
                                "DAY10 VARCHAR2(50), SHIFTID10 NUMBER(10,0),DAY11 VARCHAR2(50), SHIFTID11 NUMBER(10,0)," & _
                                " DAY12 VARCHAR2(50), SHIFTID12 NUMBER(10,0)," & _
                                "DAY13 VARCHAR2(50), SHIFTID13 NUMBER(10,0),DAY14 VARCHAR2(50), SHIFTID14 NUMBER(10,0)," & _
                                "DAY15 VARCHAR2(50), SHIFTID15 NUMBER(10,0),DAY16 VARCHAR2(50), SHIFTID16 NUMBER(10,0)," & _
                                "DAY17 VARCHAR2(50), SHIFTID17 NUMBER(10,0),DAY18 VARCHAR2(50), SHIFTID18 NUMBER(10,0)," & _
                                "DAY19 VARCHAR2(50),SHIFTID19 NUMBER(10,0),DAY20 VARCHAR2(50), SHIFTID20 NUMBER(10,0)," & _
                                "DAY21 VARCHAR2(50), SHIFTID21 NUMBER(10,0),DAY22 VARCHAR2(50), SHIFTID22 NUMBER(10,0)," & _
                                "DAY23 VARCHAR2(50), SHIFTID23 NUMBER(10,0),DAY24 VARCHAR2(50), SHIFTID24 NUMBER(10,0)," & _
                                "DAY25 VARCHAR2(50), SHIFTID25 NUMBER(10,0),DAY26 VARCHAR2(50), SHIFTID26 NUMBER(10,0)," & _
                                "DAY27 VARCHAR2(50), SHIFTID27 NUMBER(10,0),DAY28 VARCHAR2(50), SHIFTID28 NUMBER(10,0)," & _
                                "DAY29 VARCHAR2(50), SHIFTID29 NUMBER(10,0),DAY30 VARCHAR2(50), SHIFTID30 NUMBER(10,0)," & _
                                "DAY31 VARCHAR2(50), SHIFTID31 NUMBER(10,0),SUNDAYWEEKLYOFF NUMBER(10,0)," & _
                                "SATURDAYWEEKLYOFF NUMBER(10,0), WEEKLYOFF1 VARCHAR2(50),WEEKLYOFF2 VARCHAR2(50)," & _
                                "WHICHSATURDAY VARCHAR2(50),RECORDSTATUS NUMBER(10,0),CONSTRAINT SHIFTROTATIONMASTERS_PK PRIMARY KEY (SHIFTROTATIONMASTERID))"
                    MyExecuteNonQuery(comm)

                    ' This is the same MAX+1 key trigger used for the greetings tables. Unlike
                    ' those, this step issues no ALTER TRIGGER ... ENABLE for its three triggers.
                    comm.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_SHIFTROTATIONMASTERS"" BEFORE insert " & _
                                "on ""SHIFTROTATIONMASTERS"" for each row  WHEN (new.SHIFTROTATIONMASTERID IS NULL) " & _
                                "begin SELECT (SELECT NVL(MAX(SHIFTROTATIONMASTERID),0)+1  FROM SHIFTROTATIONMASTERS) " & _
                                "INTO :new.SHIFTROTATIONMASTERID FROM   dual; end;"
                    MyExecuteNonQuery(comm)

                    ' SHIFTROTATIONMASTERSHIFTS stores one row per date and shift for a rotation
                    ' master, linked by SHIFTROTATIONMASTERID. That link is a plain number column
                    ' with no foreign key constraint.
                    comm.CommandText = "Create TABLE SHIFTROTATIONMASTERSHIFTS  (SHIFTROTATIONMASTERSHIFTID NUMBER(10,0) NOT NULL ENABLE," & _
                    "SHIFTDATE DATE,SHIFTID NUMBER(10,0),SHIFTROTATIONMASTERID NUMBER(10,0),CONSTRAINT SHIFTROTATIONMASTERSHIFTS_PK PRIMARY KEY (SHIFTROTATIONMASTERSHIFTID))"
                    MyExecuteNonQuery(comm)

                    comm.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_SHIFTROTATIONMASTERSHIFTS"" BEFORE insert " & _
                                "on ""SHIFTROTATIONMASTERSHIFTS"" for each row  WHEN (new.SHIFTROTATIONMASTERSHIFTID IS NULL) " & _
                                "begin SELECT (SELECT NVL(MAX(SHIFTROTATIONMASTERSHIFTID),0)+1  FROM SHIFTROTATIONMASTERSHIFTS) " & _
                                "INTO :new.SHIFTROTATIONMASTERSHIFTID FROM   dual; end;"
                    MyExecuteNonQuery(comm)
                    ' EMPSHIFTFROMROSTERS maps an employee and a date to a shift and a roster id.
                    ' It pairs with the SHIFTROSTERID column added to EMPLOYEES above.
                    comm.CommandText = "CREATE TABLE EMPSHIFTFROMROSTERS " & _
                                    "(EMPSHIFTFROMROSTERID NUMBER(10,0) NOT NULL ENABLE, EMPLOYEEID NUMBER(10,0),SHIFTID NUMBER(10,0)," & _
                                    "SHIFTDATE DATE,SHIFTROSTERID NUMBER(10,0),CONSTRAINT EMPSHIFTFROMROSTERS_PK PRIMARY KEY (EMPSHIFTFROMROSTERID))"
                    MyExecuteNonQuery(comm)

                    ' The key trigger for EMPSHIFTFROMROSTERS fills a null id with MAX+1, so the
                    ' first insert into an empty table gets id 1.
                    comm.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_EMPSHIFTFROMROSTERS"" BEFORE insert on " & _
                        """EMPSHIFTFROMROSTERS"" for each row  WHEN (new.EMPSHIFTFROMROSTERID IS NULL) begin SELECT " & _
                        "(SELECT NVL(MAX(EMPSHIFTFROMROSTERID),0)+1  FROM EMPSHIFTFROMROSTERS) INTO " & _
                        ":new.EMPSHIFTFROMROSTERID FROM   dual; end;"
                    MyExecuteNonQuery(comm)

                ' This is the identity-based dialect: each of the three new tables gets an
                ' identity(1,1) key and a named primary key constraint.
                Case "789"
                    comm.CommandText = "ALTER TABLE Devices ADD  " & _
                           " DeviceLocation nvarchar(50) "
                    MyExecuteNonQuery(comm)
                    comm.CommandText = "ALTER TABLE Devices ADD  " & _
                        "TimeOut  nvarchar(50) "
                    MyExecuteNonQuery(comm)

                    comm.CommandText = "ALTER TABLE Employees ADD  " & _
                           " ShiftRosterId int "
                    MyExecuteNonQuery(comm)

                    ' Column layout matches the Oracle-style branch: 31 DayN/ShiftIdN pairs, then
                    ' the weekly-off and status fields.
                    comm.CommandText = "Create TABLE ShiftRotationMasters (ShiftRotationMasterId Int identity(1,1), " & _
                                    "ShiftRotationMasterName nvarchar(50), BeginDay DateTime ,EndDay DateTime,SHIFTROTATIONTYPE nvarchar(50), " & _
                                    "Day1 nvarchar(50), ShiftId1 int,Day2 nvarchar(50), ShiftId2 int," & _
                                    "Day3 nvarchar(50), ShiftId3 int,Day4 nvarchar(50), ShiftId4 int," & _
                                    "Day5 nvarchar(50), ShiftId5 int,Day6 nvarchar(50), ShiftId6 int," & _
                                    "Day7 nvarchar(50), ShiftId7 int,Day8 nvarchar(50), ShiftId8 int," & _
                                    "Day9 nvarchar(50), ShiftId9 int,Day10 nvarchar(50), ShiftId10 int," & _
                                    "Day11 nvarchar(50), ShiftId11 int, Day12 nvarchar(50), ShiftId12 int," & _
                                    "Day13 nvarchar(50), ShiftId13 int,Day14 nvarchar(50), ShiftId14 int," & _
                                    "Day15 nvarchar(50), ShiftId15 int,Day16 nvarchar(50), ShiftId16 int," & _
                                    "Day17 nvarchar(50), ShiftId17 int,Day18 nvarchar(50), ShiftId18 int," & _
                                    "Day19 nvarchar(50), ShiftId19 int,Day20 nvarchar(50), ShiftId20 int," & _
                                    "Day21 nvarchar(50), ShiftId21 int,Day22 nvarchar(50), ShiftId22 int," & _
                                    "Day23 nvarchar(50), ShiftId23 int,Day24 nvarchar(50), ShiftId24 int," & _
                                    "Day25 nvarchar(50), ShiftId25 int,Day26 nvarchar(50), ShiftId26 int," & _
                                    "Day27 nvarchar(50), ShiftId27 int,Day28 nvarchar(50), ShiftId28 int," & _
                                    "Day29 nvarchar(50), ShiftId29 int,Day30 nvarchar(50), ShiftId30 int," & _
                                    "Day31 nvarchar(50), ShiftId31 int,SundayWeeklyOff int,SaturdayWeeklyOff int, " & _
                                    "WeeklyOff1 nvarchar(50),WeeklyOff2 nvarchar(50),WhichSaturday nvarchar(50),RecordStatus int ,CONSTRAINT ShiftRotationMasters_PK PRIMARY KEY (ShiftRotationMasterId))"
                    MyExecuteNonQuery(comm)

                    comm.CommandText = "Create TABLE ShiftRotationMasterShifts(ShiftRotationMasterShiftId " & _
                                    "Int identity(1,1),ShiftDate DateTime,ShiftId int,ShiftRotationMasterId int,CONSTRAINT ShiftRotationMasterShifts_PK PRIMARY KEY (ShiftRotationMasterShiftId))"
                    MyExecuteNonQuery(comm)

                    comm.CommandText = "Create TABLE EmpShiftFromRosters(EmpShiftFromRosterId Int identity(1,1)," & _
                                    "EmployeeId int,ShiftId int,ShiftDate DateTime,ShiftRosterId int,CONSTRAINT EmpShiftFromRosters_PK PRIMARY KEY (EmpShiftFromRosterId))"
                    MyExecuteNonQuery(comm)

                ' This is the Jet-style dialect, using text(50) for strings, NUMBER for ids and
                ' AUTOINCREMENT keys.
                Case "319"
                    comm.CommandText = "ALTER TABLE Devices ADD  " & _
                            "Column DeviceLocation text(50)"
                    MyExecuteNonQuery(comm)

                    comm.CommandText = "ALTER TABLE Devices ADD " & _
                            "Column TimeOut  text(50) "
                    MyExecuteNonQuery(comm)

                    comm.CommandText = "ALTER TABLE Employees ADD  " & _
                           " ShiftRosterId int "
                    MyExecuteNonQuery(comm)

                    ' The primary key is declared inline with AUTOINCREMENT instead of as a named
                    ' constraint. The 31 numbered Day/ShiftId pairs mirror the other two branches.
                    comm.CommandText = "Create TABLE ShiftRotationMasters (ShiftRotationMasterId AUTOINCREMENT Not Null Primary key, " & _
                                "ShiftRotationMasterName text(50), BeginDay DateTime ,EndDay DateTime,ShiftRotationType text(50), " & _
                                "Day1 text(50), ShiftId1 NUMBER,Day2 text(50), ShiftId2 NUMBER,Day3 text(50), ShiftId3 NUMBER," & _
                                "Day4 text(50), ShiftId4 NUMBER,Day5 text(50), ShiftId5 NUMBER,Day6 text(50), ShiftId6 NUMBER," & _
                                "Day7 text(50), ShiftId7 NUMBER,Day8 text(50), ShiftId8 NUMBER,Day9 text(50), ShiftId9 NUMBER," & _
                                "Day10 text(50), ShiftId10 NUMBER,Day11 text(50), ShiftId11 NUMBER, Day12 text(50), ShiftId12 NUMBER," & _
                                "Day13 text(50), ShiftId13 NUMBER,Day14 text(50), ShiftId14 NUMBER,Day15 text(50), ShiftId15 NUMBER," & _
                                "Day16 text(50), ShiftId16 NUMBER,Day17 text(50), ShiftId17 NUMBER,Day18 text(50), ShiftId18 NUMBER," & _
                                "Day19 text(50), ShiftId19 NUMBER,Day20 text(50), ShiftId20 NUMBER," & _
                                "Day21 text(50), ShiftId21 NUMBER,Day22 text(50), ShiftId22 NUMBER," & _
                                "Day23 text(50), ShiftId23 NUMBER,Day24 text(50), ShiftId24 NUMBER," & _
                                "Day25 text(50), ShiftId25 NUMBER,Day26 text(50), ShiftId26 NUMBER," & _
                                "Day27 text(50), ShiftId27 NUMBER,Day28 text(50), ShiftId28 NUMBER," & _
                                "Day29 text(50), ShiftId29 NUMBER,Day30 text(50), ShiftId30 NUMBER," & _
                                "Day31 text(50), ShiftId31 NUMBER,SundayWeeklyOff NUMBER,SaturdayWeeklyOff NUMBER, " & _
                                "WeeklyOff1 text(50),WeeklyOff2 text(50),WhichSaturday text(50),RecordStatus NUMBER )"
                    MyExecuteNonQuery(comm)

                    comm.CommandText = "Create TABLE ShiftRotationMasterShifts(ShiftRotationMasterShiftId AUTOINCREMENT Not Null Primary key," & _
                    "ShiftDate DateTime,ShiftId NUMBER,ShiftRotationMasterId NUMBER)"
                    MyExecuteNonQuery(comm)

                    comm.CommandText = "Create TABLE EmpShiftFromRosters(EmpShiftFromRosterId AUTOINCREMENT Not Null Primary key," & _
                    "EmployeeId NUMBER,ShiftId NUMBER,ShiftDate DateTime,ShiftRosterId NUMBER)"
                    MyExecuteNonQuery(comm)


            End Select
            ' Every device gets an empty DeviceLocation rather than NULL.
            comm.CommandText = "Update Devices set DeviceLocation=''"
            MyExecuteNonQuery(comm)

            ' The timeout is stored as the literal text '300' in a string column, applied to every
            ' device row.
            comm.CommandText = "Update Devices set TimeOut='300'"
            MyExecuteNonQuery(comm)

            ' 0 is written as each existing employee's roster id. The new EmpShiftFromRosters rows
            ' carry a ShiftRosterId for the same link.
            comm.CommandText = "Update Employees set ShiftRosterId=0"
            MyExecuteNonQuery(comm)

            ' Stamping 5.9 is what lets UPdateVersion59to60 pass its guard.
            comm.CommandText = "Update MasterSettings set Version='eTimeTrackLite 5.9'"
            MyExecuteNonQuery(comm)

        End Sub

        ''' <summary>
        ''' Moves 5.9 to 6.0. It adds seven text columns to ParallelDatabaseDetails, seeds them with
        ''' fixed defaults, and stamps version 6.0.
        ''' </summary>
        Public Shared Sub UPdateVersion59to60()
            setupDB()
            Dim reader As OleDbDataReader
            Dim comm As OleDbCommand
            Dim MVersion As String
            MVersion = ""
            comm = New OleDbCommand

            comm.CommandText = "select Version from MasterSettings"
            reader = MyExecuteReader(comm)
            If reader.Read Then
                MVersion = reader.Item("Version")
            End If
            reader.Close()
            If MVersion <> "eTimeTrackLite 5.9" Then
                Exit Sub
            End If

            ' All three branches add the same seven columns in a single ALTER statement each,
            ' differing only in type name and list syntax.
            Select Case DBTypeCode
                Case "123"
                    ' Every new column here is VARCHAR2(255), including the ones that later
                    ' receive format patterns and in/out markers.
                    comm.CommandText = "ALTER TABLE PARALLELDATABASEDETAILS ADD ( LOGTIME  VARCHAR2(255) , " & _
                        "LOGDATETIME VARCHAR2(255) , LOGTIMEFORMAT VARCHAR2(255) , LOGDATETIMEFORMAT VARCHAR2(255) , " & _
                        "LOGDATEFORMAT VARCHAR2(255) , INVALUE VARCHAR2(255) , OUTVALUE VARCHAR2(255)   )"
                    MyExecuteNonQuery(comm)
                Case "789"
                    ' These are nvarchar(255) columns added in one comma-separated ADD, without
                    ' parentheses.
                    comm.CommandText = "ALTER TABLE ParallelDatabaseDetails ADD  " & _
                           " LogTime nvarchar(255) ,LogDateTime nvarchar(255) ,LogTimeFormat nvarchar(255) ,LogDateTimeFormat nvarchar(255),LogDateFormat nvarchar(255),InValue nvarchar(255),OutValue nvarchar(255)"
                    MyExecuteNonQuery(comm)
                Case "319"
                    ' These are text(255) columns, with COLUMN written once before the list.
                    comm.CommandText = "ALTER TABLE ParallelDatabaseDetails ADD  " & _
                            "Column LogTime text(255) ,LogDateTime text(255) ,LogTimeFormat text(255) ,LogDateTimeFormat text(255),LogDateFormat text(255),InValue text(255),OutValue text(255)"
                    MyExecuteNonQuery(comm)


            End Select

            ' Every row gets the same defaults. The two name fields hold their own column names as
            ' text, and all three format fields receive the pattern 'yyyy-MM-dd HH:mm:ss'. InValue
            ' and OutValue receive the literals 'in' and 'out'. With no WHERE clause, any values
            ' already present are overwritten.
            comm.CommandText = "Update ParallelDatabaseDetails set LogTime='LogTime',LogDateTime='LogDateTime',LogTimeFormat='yyyy-MM-dd HH:mm:ss',LogDateTimeFormat='yyyy-MM-dd HH:mm:ss',LogDateFormat='yyyy-MM-dd HH:mm:ss',InValue='in',OutValue='out' "
            MyExecuteNonQuery(comm)

            ' This is the final version string of this chain. No step in this file accepts
            ' "eTimeTrackLite 6.0" as its source, so calling any of the four steps again
            ' afterwards exits at its version check.
            comm.CommandText = "Update MasterSettings set Version='eTimeTrackLite 6.0'"
            MyExecuteNonQuery(comm)

        End Sub
        

    End Class
End Namespace
