' Upgrades a database schema in place from version 5.4 to 5.5. The one shared method reads the
' stored version from MasterSettings and does nothing unless it matches the 5.4 string exactly. On
' a match it issues DDL chosen by DBTypeCode for the Oracle, SQL or Access dialect. It then runs
' dialect-neutral updates that seed the new columns and finally stamp the 5.5 version. A single
' OleDbCommand object is reused for every statement, with its CommandText swapped before each
' call.
Imports eBioServerLibrary.DatabaseConnection

Namespace Manage
Partial Public Class UserManagement
    Inherits DatabaseConnection

#Region "methods"

    ''' <summary>
    ''' Repeat calls do nothing, because the last statement replaces the 5.4 version string that
    ''' gates all the work.
    ''' </summary>
    Public Shared Sub UPdateVersion54to55()
        ' Called first so that the reader and non-query helpers below run against a set-up
        ' database.
        setupDB()

        ' Starts empty, so a MasterSettings table with no rows leaves it unmatched and the whole
        ' upgrade is skipped.
        Dim EtimetrackVersion As String = ""
        Dim CurrDBRecord As OleDb.OleDbDataReader
        Dim CurrDBCommand As New OleDb.OleDbCommand

        CurrDBCommand.CommandText = "select Version from MasterSettings"
        CurrDBRecord = MyExecuteReader(CurrDBCommand)
        ' Only the first row's Version is read; any further rows are ignored.
        If CurrDBRecord.Read Then
            EtimetrackVersion = CurrDBRecord("Version")
        End If
        ' Closed before the same command object is reused for the upgrade statements.
        CurrDBRecord.Close()

        ' Exact string match; a database already at 5.5, or at any other version, falls through
        ' untouched.
        If EtimetrackVersion = "eTimeTrackLite 5.4" Then
            ' DBTypeCode picks the SQL dialect. Each branch adds the same three columns and
            ' creates the same three tables, with column types and key generation differing per
            ' engine.
            Select Case DBTypeCode
                Case "123" 'Oracle
                    With CurrDBCommand
                        ' These Oracle tables get no identity column, so the keys of the three new
                        ' tables are filled by the triggers created further down.
                        .CommandText = "ALTER TABLE Employees ADD ( SHIFTGROUPID  NUMBER(10,0) )"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "ALTER TABLE Categories ADD ( MARKWOANDHASBOTHDAYABSENT  NUMBER(10,0) )"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "ALTER TABLE SalaryStructures ADD ( ISLOPFIXED  NUMBER(10,0) )"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "CREATE TABLE SHIFTGROUPS (SHIFTGROUPID NUMBER(10,0) NOT NULL ENABLE, SHIFTGROUPFNAME VARCHAR(255), SHIFTGROUPSNAME VARCHAR(255) ,CONSTRAINT SHIFTGROUPS_PK PRIMARY KEY (SHIFTGROUPID))"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "CREATE TABLE SHIFTGROUPSHIFTS (SHIFTGROUPSHIFTID NUMBER(10,0) NOT NULL ENABLE, SHIFTGROUPID NUMBER(10,0), SHIFTID NUMBER(10,0) ,CONSTRAINT SHIFTGROUPSHIFTS_PK PRIMARY KEY (SHIFTGROUPSHIFTID))"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "CREATE TABLE DEVICESSTATUS (DEVICESTATUSID NUMBER(10,0) NOT NULL ENABLE, DEVICEID NUMBER(10,0), DEVICESTATUS VARCHAR(255) , LASTDEVICESTATUSON DATE,CONSTRAINT DEVICESTATUS_PK PRIMARY KEY (DEVICESTATUSID))"
                        MyExecuteNonQuery(CurrDBCommand)


                        ' Fills SHIFTGROUPID only when an insert leaves it null, using the current
                        ' maximum plus one. NVL turns the empty-table MAX of null into 0, so the
                        ' first row gets 1, and a table whose highest id is 7 gives 8.
                        .CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_SHIFTGROUPS"" BEFORE insert on ""SHIFTGROUPS"" for each row  WHEN (new.SHIFTGROUPID IS NULL) begin SELECT (SELECT NVL(MAX(SHIFTGROUPID),0)+1  FROM SHIFTGROUPS) INTO :new.SHIFTGROUPID FROM   dual; end;"
                        MyExecuteNonQuery(CurrDBCommand)

                        ' Each trigger is enabled right after it is created; the next two pairs
                        ' repeat this create-then-enable pattern for SHIFTGROUPSHIFTS and
                        ' DEVICESSTATUS.
                        .CommandText = "ALTER TRIGGER  ""TGR_SHIFTGROUPS"" ENABLE"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_SHIFTGROUPSHIFTS"" BEFORE insert on ""SHIFTGROUPSHIFTS"" for each row  WHEN (new.SHIFTGROUPSHIFTID IS NULL) begin SELECT (SELECT NVL(MAX(SHIFTGROUPSHIFTID),0)+1  FROM SHIFTGROUPSHIFTS) INTO :new.SHIFTGROUPSHIFTID FROM   dual; end;"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "ALTER TRIGGER  ""TGR_SHIFTGROUPSHIFTS"" ENABLE"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_DEVICESTATUS"" BEFORE insert on ""DEVICESSTATUS"" for each row  WHEN (new.DEVICESTATUSID IS NULL) begin SELECT (SELECT NVL(MAX(DEVICESTATUSID),0)+1  FROM DEVICESSTATUS) INTO :new.DEVICESTATUSID FROM   dual; end;"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "ALTER TRIGGER  ""TGR_DEVICESTATUS"" ENABLE"
                        MyExecuteNonQuery(CurrDBCommand)
                    End With

                Case "789" 'SQL  
                    With CurrDBCommand
                        .CommandText = "ALTER TABLE Employees ADD  ShiftGroupId int   "
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "ALTER TABLE Categories ADD  MarkWOandHAsBothDayAbsent int   "
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "ALTER TABLE SalaryStructures ADD  IsLOPFixed int   "
                        MyExecuteNonQuery(CurrDBCommand)

                        ' identity(1,1) numbers keys from 1 upward in steps of 1, doing here what
                        ' the Oracle triggers do.
                        .CommandText = "CREATE TABLE ShiftGroups (ShiftGroupId Int identity(1,1), ShiftGroupFName  NVarchar(255), ShiftGroupSName NVarchar(255) , CONSTRAINT ShiftGroups_PK PRIMARY KEY (ShiftGroupId))"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "CREATE TABLE ShiftGroupShifts (ShiftGroupShiftId Int identity(1,1), ShiftGroupId  Int, ShiftId Int , CONSTRAINT ShiftGroupShifts_PK PRIMARY KEY (ShiftGroupShiftId))"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "CREATE TABLE DevicesStatus (DeviceStatusId Int identity(1,1), DeviceId int, DeviceStatus NVarchar(255) , LastDeviceStatusOn DateTime  , CONSTRAINT DevicesStatus_PK PRIMARY KEY (DeviceStatusId))"
                        MyExecuteNonQuery(CurrDBCommand)

                    End With

                Case "319" 'Access
                    With CurrDBCommand
                        .CommandText = "ALTER TABLE Employees ADD Column ShiftGroupId Number"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "ALTER TABLE Categories ADD Column MarkWOandHAsBothDayAbsent Number"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "ALTER TABLE SalaryStructures ADD Column IsLOPFixed Number"
                        MyExecuteNonQuery(CurrDBCommand)

                        ' AUTOINCREMENT makes Access generate the key itself, so this branch needs
                        ' no trigger.
                        .CommandText = "CREATE TABLE ShiftGroups (ShiftGroupId AUTOINCREMENT Not Null Primary key, ShiftGroupFName Text(255), ShiftGroupSName Text(255))"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "CREATE TABLE ShiftGroupShifts (ShiftGroupShiftId AUTOINCREMENT Not Null Primary key, ShiftGroupId Number, ShiftId Number)"
                        MyExecuteNonQuery(CurrDBCommand)

                        .CommandText = "CREATE TABLE DevicesStatus (DeviceStatusId AUTOINCREMENT Not Null Primary key, DeviceId Number, DeviceStatus Text(255), LastDeviceStatusOn DateTime )"
                        MyExecuteNonQuery(CurrDBCommand)
                    End With

            End Select

            ' Runs after whichever dialect branch executed, using plain SQL that every engine
            ' accepts; the new columns must already exist by this point.
            With CurrDBCommand
                ' Every existing category and salary structure row gets -1 in its new column, and
                ' every employee gets ShiftGroupId 0, so old rows hold a value in the added
                ' columns.
                .CommandText = "Update Categories set MarkWOandHAsBothDayAbsent=-1"
                MyExecuteNonQuery(CurrDBCommand)

                .CommandText = "Update SalaryStructures set IsLOPFixed=-1"
                MyExecuteNonQuery(CurrDBCommand)

                .CommandText = "Update Employees set ShiftGroupId=0"
                MyExecuteNonQuery(CurrDBCommand)

                ' Written last, so the version only advances after all earlier statements have
                ' been issued; this also stops a later call from repeating the upgrade.
                .CommandText = "Update MasterSettings set Version='eTimeTrackLite 5.5'"
                MyExecuteNonQuery(CurrDBCommand)
            End With

        End If

    End Sub

#End Region

End Class
End Namespace
