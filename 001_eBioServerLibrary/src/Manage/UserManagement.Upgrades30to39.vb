' Upgrades a stored database schema one release step at a time, from "eTimeTrackLite 3.0" up to
' "eTimeTrackLite 3.9". Each shared method follows the same steps: call setupDB, read Version from
' MasterSettings, and act only if it equals that method's source version. It then picks the
' ALTER/CREATE text for the current DBTypeCode, fills the new columns or rows, writes the next
' version string, and calls UnloadDB(False). Because each method checks for exactly one source
' version and writes the next one, callers must run them in ascending order. For example, a
' database at 3.3 passes through the first three methods untouched, is changed by
' UPdateVersion33to34, and then qualifies for each later step in turn.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Namespace Manage
Partial Public Class UserManagement
    Inherits DatabaseConnection
    ''' <summary>
    ''' Moves a 3.0 database to 3.1. It adds a MarkWOandHAsAbsent flag to Categories and seven memo
    ''' subject, text and signature columns to MasterSettings, then fills them with default wording.
    ''' </summary>
    Public Shared Sub UPdateVersion30to31()
        setupDB()
        Dim cmd As OleDb.OleDbCommand
        Dim dtrVersion As OleDb.OleDbDataReader
        Dim strVersion As String = ""
        cmd = New OleDb.OleDbCommand
        ' There is no WHERE clause and only the first row is read. If MasterSettings is empty,
        ' strVersion stays "" and no version check below can match, so the method only opens and
        ' unloads.
        cmd.CommandText = "select Version from MasterSettings"
        dtrVersion = MyExecuteReader(cmd)
        If dtrVersion.Read Then
            strVersion = dtrVersion("Version")
        End If
        ' The reader is closed before the same command object is reused for the ALTER and UPDATE
        ' statements below.
        dtrVersion.Close()
        ' The match is an exact, case-sensitive string comparison. A database that is already at
        ' 3.1 or later is skipped, so running this method again does not re-add columns that
        ' already exist.
        If strVersion = "eTimeTrackLite 3.0" Then
            ' The three branches write the same change in different SQL dialects. '123' uses
            ' varchar2 and wraps multi-column ADDs in parentheses, '789' uses nvarchar without
            ' parentheses, and '319' uses "ADD Column" with memo/Text/BIT types. There is no Case
            ' Else, so an unlisted code runs no DDL, but the UPDATEs after End Select still run.
            Select Case DBTypeCode
                Case "123"
                    cmd.CommandText = "ALTER TABLE Categories ADD  MarkWOandHAsAbsent int"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE MasterSettings ADD ( MemoAbsentSubject varchar2(2000) ," + _
                    " MemoLateEarlySubject varchar2(2000) ," + _
                    " MemoMissedPunchSubject varchar2(2000) ," + _
                    " MemoSignature varchar2(2000) ," + _
                    " MemoAbsentText varchar2(2000) ," + _
                    " MemoLateEarlyText varchar2(2000) ," + _
                    " MemoMissedPunchText varchar2(2000) )"
                    MyExecuteNonQuery(cmd)
                Case "789"
                    cmd.CommandText = "ALTER TABLE Categories ADD  MarkWOandHAsAbsent int"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE MasterSettings ADD  MemoAbsentSubject nvarchar(2000) ," + _
                     " MemoLateEarlySubject nvarchar(2000) ," + _
                     " MemoMissedPunchSubject nvarchar(2000) ," + _
                     " MemoSignature nvarchar(2000) ," + _
                     " MemoAbsentText nvarchar(2000) ," + _
                     " MemoLateEarlyText nvarchar(2000) ," + _
                     " MemoMissedPunchText nvarchar(2000) "
                    MyExecuteNonQuery(cmd)
                Case "319"
                    cmd.CommandText = "ALTER TABLE Categories ADD Column MarkWOandHAsAbsent BIT"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE MasterSettings ADD Column MemoAbsentSubject memo," + _
                                        "MemoLateEarlySubject memo," + _
                                        "MemoMissedPunchSubject memo," + _
                                        "MemoSignature memo," + _
                                        "MemoAbsentText memo," + _
                                        "MemoLateEarlyText memo," + _
                                        "MemoMissedPunchText memo"
                    MyExecuteNonQuery(cmd)
            End Select
            ' Runs after the DDL, because the column must exist before it can be set. There is no
            ' WHERE, so every category gets -1 for the new flag.
            cmd.CommandText = "Update Categories set MarkWOandHAsAbsent = -1"
            MyExecuteNonQuery(cmd)
            ' Fills all seven new MasterSettings columns on every row in one statement. Inside the
            ' SQL literal, each apostrophe pair opens and closes a text value, so the wording
            ' itself must contain no single quotes.
            cmd.CommandText = "Update MasterSettings set MemoAbsentSubject='ABSENTEEISM NOTICE/MEMO.',MemoLateEarlySubject=" + _
                    "'LATE-COMING/EARLY-GOING NOTICE/MEMO.',MemoMissedPunchSubject='MISSED OUT PUNCH NOTICE/MEMO.',MemoAbsentText='It has been observed" + _
                    " from the Attendance Record that you were Absent from the duty unauthorisedly i.e. without permission on below said" + _
                    " attendance date. Please give an explanation to the Authorised person immediately.',MemoLateEarlyText='It has been " + _
                    "observed from the Attendance Record that you were  Coming Late or Going Early from the duty unauthorisedly i.e. without" + _
                    " permission on below said attendance date. Please give an explanation to the Authorised person immediately.',MemoMissedPunchText=" + _
                    "'It  has been observed from the Attendance Record that you are not punching properly which is resulting into Missed Out" + _
                    " Punch records in our attendance reports. Kindly explain the reason and co-operate with us to know exact out punch.',MemoSignature='Administrator'"
            MyExecuteNonQuery(cmd)
            ' The version stamp is written last, after the schema and data steps for this release.
            ' This is what lets UPdateVersion31to32 pass its own version check on the next call.
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 3.1'"
            MyExecuteNonQuery(cmd)
        End If
        ' Runs whether or not the version matched. It is not in a Finally block, so an exception
        ' from any statement above leaves the method before this call.
        UnloadDB(False)
    End Sub
    ''' <summary>
    ''' Moves 3.1 to 3.2 by adding BadgeRemarks to VisitorLogs. The column holds up to 2000
    ''' characters in the '123' and '789' branches and is memo in '319'.
    ''' </summary>
    Public Shared Sub UPdateVersion31to32()
        setupDB()
        Dim cmd As OleDb.OleDbCommand
        Dim dtrVersion As OleDb.OleDbDataReader
        Dim strVersion As String = ""
        cmd = New OleDb.OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dtrVersion = MyExecuteReader(cmd)
        If dtrVersion.Read Then
            strVersion = dtrVersion("Version")
        End If
        dtrVersion.Close()

        If strVersion = "eTimeTrackLite 3.1" Then
            Select Case DBTypeCode
                Case "123"
                    cmd.CommandText = "ALTER TABLE VisitorLogs ADD  BadgeRemarks varchar2(2000)"
                    MyExecuteNonQuery(cmd)
                Case "789"
                    cmd.CommandText = "ALTER TABLE VisitorLogs ADD  BadgeRemarks nvarchar(2000)"
                    MyExecuteNonQuery(cmd)
                Case "319"
                    cmd.CommandText = "ALTER TABLE VisitorLogs ADD Column BadgeRemarks memo"
                    MyExecuteNonQuery(cmd)
            End Select
            ' Sets every existing visitor log's BadgeRemarks to an empty string, so existing rows
            ' hold '' and not the NULL a fresh column would have.
            cmd.CommandText = "Update VisitorLogs set BadgeRemarks = ''"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 3.2'"
            MyExecuteNonQuery(cmd)
        End If
        UnloadDB(False)
    End Sub
    ''' <summary>
    ''' Moves 3.2 to 3.3. It adds IsAllowNegativeBalance to LeaveTypes and a 255-character Location
    ''' to Employees, with a number, int or Bit flag type depending on the branch.
    ''' </summary>
    Public Shared Sub UPdateVersion32to33()
        setupDB()
        Dim cmd As OleDb.OleDbCommand
        Dim dtrVersion As OleDb.OleDbDataReader
        Dim strVersion As String = ""
        cmd = New OleDb.OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dtrVersion = MyExecuteReader(cmd)
        If dtrVersion.Read Then
            strVersion = dtrVersion("Version")
        End If
        dtrVersion.Close()

        If strVersion = "eTimeTrackLite 3.2" Then
            Select Case DBTypeCode
                Case "123"
                    cmd.CommandText = "ALTER TABLE LeaveTypes ADD  IsAllowNegativeBalance Number"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE Employees ADD  Location Varchar2(255)"
                    MyExecuteNonQuery(cmd)
                Case "789"
                    cmd.CommandText = "ALTER TABLE LeaveTypes ADD  IsAllowNegativeBalance Int"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE Employees ADD  Location nvarchar(255)"
                    MyExecuteNonQuery(cmd)
                Case "319"
                    cmd.CommandText = "ALTER TABLE LeaveTypes ADD Column IsAllowNegativeBalance Bit"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE Employees ADD Column Location Text(255)"
                    MyExecuteNonQuery(cmd)
            End Select
            ' Every existing leave type gets -1 in the new flag. Employees' Location is then set
            ' to '' in the next statement.
            cmd.CommandText = "Update LeaveTypes set IsAllowNegativeBalance = -1"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "Update Employees set Location = ''"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 3.3'"
            MyExecuteNonQuery(cmd)
        End If
        UnloadDB(False)
    End Sub
    ''' <summary>
    ''' Moves 3.3 to 3.4. It creates a LogRecordFormat table with 27 text columns plus a numeric
    ''' key, then inserts one starting row.
    ''' </summary>
    Public Shared Sub UPdateVersion33to34()
        setupDB()
        Dim cmd As OleDb.OleDbCommand
        Dim dtrVersion As OleDb.OleDbDataReader
        Dim strVersion As String = ""
        cmd = New OleDb.OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dtrVersion = MyExecuteReader(cmd)
        If dtrVersion.Read Then
            strVersion = dtrVersion("Version")
        End If
        dtrVersion.Close()

        If strVersion = "eTimeTrackLite 3.3" Then
            Select Case DBTypeCode
                Case "123"
                    ' Unlike the other branches, this table definition has no auto-numbering of
                    ' its own. The trigger created right after it supplies LOGFORMATID.
                    cmd.CommandText = "CREATE TABLE LOGRECORDFORMAT ( LOGFORMATID   NUMBER(10,0) NOT NULL ENABLE, STATUS" + _
                                        " VARCHAR2(255), FILENAME VARCHAR2(255), FILEFORMAT  VARCHAR2(255), SEPARATOR VARCHAR2(255)" + _
                                        ", DATAFIELD1 VARCHAR2(255) ,DATAFIELD2 VARCHAR2(255),DATAFIELD3 VARCHAR2(255) ,DATAFIELD4 " + _
                                        "VARCHAR2(255),DATAFIELD5 VARCHAR2(255) ,DATAFIELD6 VARCHAR2(255),DATAFIELD7 VARCHAR2(255),FORMAT1 " + _
                                        "VARCHAR2(255),FORMAT2 VARCHAR2(255),FORMAT3 VARCHAR2(255),FORMAT4 VARCHAR2(255),FORMAT5 VARCHAR2(255),FORMAT6" + _
                                        " VARCHAR2(255),FORMAT7 VARCHAR2(255),LBL1 VARCHAR2(255), LBL2 VARCHAR2(255), INDIR VARCHAR2(255), OUTDIR " + _
                                        "VARCHAR2(255), BREAKIN VARCHAR2(255) , BREAKOUT VARCHAR2(255), SQLSTATUS VARCHAR2(255), MSACCESSSTATUS " + _
                                        "VARCHAR2(255),ORACLESTATUS VARCHAR2(255),CONSTRAINT LOGFORMAT_PK PRIMARY KEY (LOGFORMATID))"
                    MyExecuteNonQuery(cmd)

                    ' When an insert leaves LOGFORMATID NULL, the trigger sets it to the current
                    ' maximum plus one. NVL turns an empty table's NULL maximum into 0, so the
                    ' first row gets 1, and rows 1 and 2 lead to 3. The doubled quotes produce
                    ' quoted Oracle identifiers inside the VB string.
                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_LOGRECORDFORMAT"" BEFORE insert on ""LOGRECORDFORMAT""" + _
                                        " for each row WHEN (new.LOGFORMATID IS NULL) begin SELECT (SELECT NVL(MAX(LOGFORMATID),0)+1 " + _
                                        " FROM LOGRECORDFORMAT) INTO :new.LOGFORMATID FROM   dual; end;   "
                    MyExecuteNonQuery(cmd)

                Case "789"
                    ' identity(1,1) numbers LogFormatId from 1 upward, so the insert below can
                    ' leave it out.
                    cmd.CommandText = "CREATE TABLE LogRecordFormat ( LogFormatId  Int identity(1,1), Status nvarchar(255), FileName nvarchar(255), FileFormat " + _
                                        " nvarchar(255), Separator nvarchar(255), DataField1 nvarchar(255) ,DataField2 nvarchar(255),DataField3 nvarchar(255) ,DataField4 nvarchar(255)," + _
                                        "DataField5 nvarchar(255) ,DataField6 nvarchar(255),DataField7 nvarchar(255),Format1 nvarchar(255),Format2 nvarchar(255),Format3 nvarchar(255),Format4 nvarchar(255)," + _
                                        "Format5 nvarchar(255),Format6 nvarchar(255),Format7 nvarchar(255),Lbl1 nvarchar(255), Lbl2 nvarchar(255), InDir nvarchar(255), OutDir nvarchar(255), BreakIn nvarchar(255) ," + _
                                        " BreakOut nvarchar(255), SqlStatus nvarchar(255), MSAccessStatus nvarchar(255),OracleStatus nvarchar(255),CONSTRAINT LOGFORMAT_PK PRIMARY KEY (LOGFORMATID))"
                    MyExecuteNonQuery(cmd)
                Case "319"
                    ' AUTOINCREMENT plays the same role here as identity and the trigger do in the
                    ' other branches.
                    cmd.CommandText = "CREATE TABLE LogRecordFormat ( LogFormatId   AUTOINCREMENT Not Null Primary key, Status Text (255), FileName Text (255), FileFormat " + _
                                        " Text (255), Separator Text (255), DataField1 Text (255) ,DataField2 Text  (255),DataField3 Text (255) ,DataField4 Text (255)," + _
                                        "DataField5 Text (255) ,DataField6 Text (255),DataField7 Text (255),Format1 Text (255),Format2 Text (255)," + _
                                        "Format3 Text (255),Format4 Text (255),Format5 Text (255),Format6 Text (255),Format7 Text (255),Lbl1 Text (255), Lbl2 Text (255), InDir Text (255), OutDir Text (255), BreakIn" + _
                                        " Text (255) , BreakOut Text (255), SqlStatus Text (255), MSAccessStatus Text (255),OracleStatus Text (255))"
                    MyExecuteNonQuery(cmd)
            End Select
            ' LogFormatId is absent from the column list, so the branch-specific numbering fills
            ' it. The 27 names and 27 literals pair by position: Status gets 'True', FileName
            ' 'dd-MM-yyyy', and the last three status columns each get 'False'. Adding a column
            ' means inserting its value at the same position in both lists.
            cmd.CommandText = "Insert into  LogRecordFormat(Status,FileName,FileFormat,Separator,DataField1,DataField2,DataField3,DataField4,DataField5," + _
                    "DataField6,DataField7,Format1,Format2,Format3,Format4,Format5,Format6,Format7,Lbl1,Lbl2,InDir,OutDir,BreakIn,BreakOut,SqlStatus," + _
                    "MSAccessStatus,OracleStatus)values('True','dd-MM-yyyy','dat','Tab','Employee code','Punch DateTime','Device Id','Direction','None'" + _
                    ",'None','None','9','dd-MMM-yyyy HH:mm:ss','9','0','','','','lbl_Out_Dir4','txt_OutDirSymbol4','0','1','3','2','False','False'," + _
                    "'False')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 3.4'"
            MyExecuteNonQuery(cmd)
        End If
        UnloadDB(False)
    End Sub
    ''' <summary>
    ''' Moves 3.4 to 3.5 by adding FPtemplate to VisitorLogs. The column is 4000 characters in the
    ''' '123' and '789' branches and memo in '319'. Existing rows are then set to ''.
    ''' </summary>
    Public Shared Sub UPdateVersion34to35()
        setupDB()
        Dim cmd As OleDb.OleDbCommand
        Dim dtrVersion As OleDb.OleDbDataReader
        Dim strVersion As String = ""
        cmd = New OleDb.OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dtrVersion = MyExecuteReader(cmd)
        If dtrVersion.Read Then
            strVersion = dtrVersion("Version")
        End If
        dtrVersion.Close()

        If strVersion = "eTimeTrackLite 3.4" Then
            Select Case DBTypeCode
                Case "123"
                    cmd.CommandText = "ALTER TABLE VisitorLogs ADD  FPtemplate varchar2(4000)"
                    MyExecuteNonQuery(cmd)

                Case "789"
                    cmd.CommandText = "ALTER TABLE VisitorLogs ADD  FPtemplate nvarchar(4000)"
                    MyExecuteNonQuery(cmd)

                Case "319"
                    cmd.CommandText = "ALTER TABLE VisitorLogs ADD Column FPtemplate memo"
                    MyExecuteNonQuery(cmd)
            End Select
            cmd.CommandText = "Update VisitorLogs set FPtemplate = ''"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 3.5'"
            MyExecuteNonQuery(cmd)
        End If
        UnloadDB(False)
    End Sub
    ''' <summary>
    ''' Moves 3.5 to 3.6. It creates a MailDetails table, adds a TransactionStamp column to Devices,
    ''' backfills the stamp, and seeds one mail settings row.
    ''' </summary>
    Public Shared Sub UPdateVersion35to36()
        setupDB()
        Dim cmd As OleDb.OleDbCommand
        Dim dtrVersion As OleDb.OleDbDataReader
        Dim strVersion As String = ""
        cmd = New OleDb.OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dtrVersion = MyExecuteReader(cmd)
        If dtrVersion.Read Then
            strVersion = dtrVersion("Version")
        End If
        dtrVersion.Close()

        If strVersion = "eTimeTrackLite 3.5" Then
            Select Case DBTypeCode
                Case "123"
                    cmd.CommandText = "CREATE TABLE MAILDETAILS ( MAILDETAILSID   NUMBER(10,0) NOT NULL ENABLE," + _
                                        " EMAIL VARCHAR2(255), SMTPHOST VARCHAR2(255), PORT  VARCHAR2(255), ENABLESSL NUMBER(10,0)," + _
                                        " DATAFIELD1 VARCHAR2(255) ,SMTPUSERNAME VARCHAR2(255),SMTPPASSWORD VARCHAR2(255)," + _
                                        "CONSTRAINT MAILDETAIL_PK PRIMARY KEY (MAILDETAILSID))"
                    MyExecuteNonQuery(cmd)
                    ' Same pattern as TGR_LOGRECORDFORMAT. A NULL MAILDETAILSID becomes the
                    ' current maximum plus one, or 1 on an empty table, so the seed insert below
                    ' can omit the key.
                    cmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_MAILDETAILS"" BEFORE insert on ""MAILDETAILS""" + _
                                        " for each row WHEN (new.MAILDETAILSID IS NULL) begin SELECT (SELECT NVL(MAX(MAILDETAILSID),0)+1 " + _
                                        " FROM MAILDETAILS) INTO :new.MAILDETAILSID FROM   dual; end;"
                    MyExecuteNonQuery(cmd)
                    ' The '123' and '789' ALTERs declare default '0'. The '319' ALTER declares no
                    ' default, which is why the UPDATE after End Select sets '0' on every device
                    ' row for all branches.
                    cmd.CommandText = "ALTER TABLE Devices ADD  TransactionStamp varchar2(50) default '0' "
                    MyExecuteNonQuery(cmd)

                Case "789"
                    cmd.CommandText = "CREATE TABLE MailDetails ( MaildetailsId  Int identity(1,1), email nvarchar(255), SMTPHost " + _
                                        "nvarchar(255), Port  nvarchar(255), EnableSSL Int, SMTPUserName nvarchar(255) ,SMTPPassword nvarchar(255))"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE Devices ADD  TransactionStamp nvarchar(50) default '0'"
                    MyExecuteNonQuery(cmd)
                Case "319"
                    cmd.CommandText = "CREATE TABLE MailDetails ( MaildetailsId   AUTOINCREMENT Not Null Primary key, email Text (255)," + _
                                        " SMTPHost Text (255), Port  Text (255), EnableSSL BIT, SMTPUserName Text (255) ,SMTPPassword Text  (255))"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "ALTER TABLE Devices ADD Column TransactionStamp text(50) "
                    MyExecuteNonQuery(cmd)
            End Select

            cmd.CommandText = "Update Devices set TransactionStamp = '0' "
            MyExecuteNonQuery(cmd)
            ' Inserts exactly one MailDetails row with EnableSSL 0 and Port stored as the text
            ' '0'. MaildetailsId is omitted and comes from the trigger, identity or AUTOINCREMENT,
            ' depending on the branch.
            cmd.CommandText = "Insert into  MailDetails(email , SMTPHost, Port , EnableSSL , SMTPUserName , SMTPPassword )" + _
                                " values  ('a@a.com' , 'SMTPHost' , '0' , 0 , 'SMTPUserName' , 'SMTPPassword')"
            MyExecuteNonQuery(cmd)
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 3.6'"
            MyExecuteNonQuery(cmd)
        End If
        UnloadDB(False)
    End Sub
    ''' <summary>
    ''' Moves 3.6 to 3.7. It adds punch begin and end durations to Shifts, rebuilds Permissions,
    ''' resets user rights, and adds three photo and fingerprint path columns to MasterSettings.
    ''' </summary>
    Public Shared Sub UPdateVersion36to37()
        setupDB()
        Dim cmd As OleDb.OleDbCommand
        Dim dtrVersion As OleDb.OleDbDataReader
        Dim strVersion As String = ""
        cmd = New OleDb.OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dtrVersion = MyExecuteReader(cmd)
        If dtrVersion.Read Then
            strVersion = dtrVersion("Version")
        End If
        dtrVersion.Close()

        If strVersion = "eTimeTrackLite 3.6" Then
            Select Case DBTypeCode
                Case "123"
                    cmd.CommandText = "ALTER TABLE Shifts ADD  ( PUNCHBEGINDURATION  NUMBER(10,0) Default 0, PUNCHENDDURATION  NUMBER(10,0) Default 0)"
                    MyExecuteNonQuery(cmd)

                    ' Permissions is dropped and recreated in every branch, so its previous rows
                    ' are gone before AddPermission runs further down. The new '123' table
                    ' declares no primary key, unlike the '789' and '319' versions.
                    cmd.CommandText = "Drop Table Permissions"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "CREATE TABLE PERMISSIONS ( PERMISSIONID   NUMBER(10,0) NOT NULL ENABLE, PERMISSION VARCHAR2(255))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE MasterSettings ADD  ( EmployeePhotoPath varchar2(255),VisitorPhotoPath varchar2(255),VisitorFingerPrintPath varchar2(255))"
                    MyExecuteNonQuery(cmd)

                Case "789"
                    cmd.CommandText = "ALTER TABLE Shifts ADD  PunchBeginDuration int default 0 , PunchEndDuration int default 0"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Drop Table Permissions"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "CREATE TABLE Permissions ( PermissionId  Int Primary Key, Permission nvarchar(255))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE MasterSettings ADD  EmployeePhotoPath nvarchar(255),VisitorPhotoPath nvarchar(255),VisitorFingerPrintPath nvarchar(255)"
                    MyExecuteNonQuery(cmd)
                Case "319"
                    ' This branch's ALTER gives no default, unlike the 'Default 0' in the '123'
                    ' and '789' branches. The UPDATE after End Select therefore sets both
                    ' durations on all rows regardless of branch.
                    cmd.CommandText = "ALTER TABLE Shifts ADD Column PunchBeginDuration NUMBER ,PunchEndDuration  NUMBER "
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "Drop Table Permissions"
                    MyExecuteNonQuery(cmd)
                    cmd.CommandText = "CREATE TABLE Permissions ( PermissionId   NUMBER Not Null Primary key, Permission Text (255))"
                    MyExecuteNonQuery(cmd)

                    cmd.CommandText = "ALTER TABLE MasterSettings ADD Column EmployeePhotoPath Text(255), VisitorPhotoPath Text(255),VisitorFingerPrintPath Text(255)"
                    MyExecuteNonQuery(cmd)
            End Select

            cmd.CommandText = "Update Shifts set PunchBeginDuration = '0',PunchEndDuration='0' "
            MyExecuteNonQuery(cmd)

            ' Every user is flagged IsAdmin = -1 and UserPermissions is emptied before
            ' AddPermission is called. Keep this order: permission rows are cleared, then
            ' AddPermission runs against the freshly recreated Permissions table.
            cmd.CommandText = "Update Users set IsAdmin = -1"
            MyExecuteNonQuery(cmd)

            cmd.CommandText = "Delete From UserPermissions"
            MyExecuteNonQuery(cmd)

            ' Called while the connection from setupDB is still open, between the schema change
            ' and the version stamp. A failure here leaves Version at 3.6 even though Permissions
            ' has already been rebuilt.
            AddPermission()

            ' Gives the three new path columns '' instead of NULL on every MasterSettings row.
            cmd.CommandText = "Update  MasterSettings set EmployeePhotoPath='',VisitorPhotoPath='',VisitorFingerPrintPath=''"
            MyExecuteNonQuery(cmd)

            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 3.7'"
            MyExecuteNonQuery(cmd)

        End If
        UnloadDB(False)
    End Sub
    ''' <summary>
    ''' Moves 3.7 to 3.8 with no schema or data change. Only the version string advances, so the
    ''' 3.8-to-3.9 step can match afterwards.
    ''' </summary>
    Public Shared Sub UPdateVersion37to38()
        setupDB()
        Dim cmd As OleDb.OleDbCommand
        Dim dtrVersion As OleDb.OleDbDataReader
        Dim strVersion As String = ""
        cmd = New OleDb.OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dtrVersion = MyExecuteReader(cmd)
        If dtrVersion.Read Then
            strVersion = dtrVersion("Version")
        End If
        dtrVersion.Close()

        If strVersion = "eTimeTrackLite 3.7" Then
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 3.8'"
            MyExecuteNonQuery(cmd)
        End If
        UnloadDB(False)
    End Sub
    ''' <summary>
    ''' Moves 3.8 to 3.9 by adding grace-time and partial-day settings to Shifts. There are two
    ''' flags plus four 255-character text columns.
    ''' </summary>
    Public Shared Sub UPdateVersion38to39()
        setupDB()
        Dim cmd As OleDb.OleDbCommand
        Dim dtrVersion As OleDb.OleDbDataReader
        Dim strVersion As String = ""
        cmd = New OleDb.OleDbCommand
        cmd.CommandText = "select Version from MasterSettings"
        dtrVersion = MyExecuteReader(cmd)
        If dtrVersion.Read Then
            strVersion = dtrVersion("Version")
        End If
        dtrVersion.Close()

        If strVersion = "eTimeTrackLite 3.8" Then
            Select Case DBTypeCode
                Case "123"
                    ' As in the other '123' multi-column ALTERs, the column list sits inside
                    ' parentheses.
                    cmd.CommandText = "ALTER TABLE Shifts ADD  ( ISGRACETIMEAPPLICABLE NUMBER(10,0) " + _
                                                ",GRACETIME VARCHAR2(255)," + _
                                                "ISPARTIALDAYAPPLICABLE NUMBER(10,0), PARTIALDAY VARCHAR2(255)," + _
                                                "PARTIALDAYBEGINTIME VARCHAR2(255)," + _
                                                "PARTIALDAYENDTIME VARCHAR2(255))"
                    MyExecuteNonQuery(cmd)
                Case "789"
                    cmd.CommandText = "ALTER TABLE Shifts ADD  IsGraceTimeApplicable int ,GraceTime nvarchar(255),IsPartialDayApplicable int, PartialDay nvarchar(255),PartialDayBeginTime nvarchar(255),PartialDayEndTime nvarchar(255)"
                    MyExecuteNonQuery(cmd)
                Case "319"
                    cmd.CommandText = "ALTER TABLE Shifts ADD Column IsGraceTimeApplicable Bit ,GraceTime Text(255),IsPartialDayApplicable Bit,PartialDay Text(255),PartialDayBeginTime Text(255),PartialDayEndTime Text(255)"
                    MyExecuteNonQuery(cmd)
            End Select

            ' Unlike the -1 defaults in earlier steps, both new flags start at 0 on every shift,
            ' and the four text columns start as ''.
            cmd.CommandText = "Update Shifts set IsGraceTimeApplicable = 0,GraceTime='', IsPartialDayApplicable= 0 , PartialDay='' , PartialDayBeginTime='' , PartialDayEndTime=''"
            MyExecuteNonQuery(cmd)

            ' Final step in this set. Nothing here checks for or moves beyond "eTimeTrackLite
            ' 3.9".
            cmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 3.9'"
            MyExecuteNonQuery(cmd)
        End If
        UnloadDB(False)
    End Sub
End Class
End Namespace
