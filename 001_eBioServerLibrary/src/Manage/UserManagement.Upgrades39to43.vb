Imports System.Data.OleDb

Namespace Manage
Partial Public Class UserManagement
    Inherits DatabaseConnection

    ''' <summary>
    ''' Moves a database whose stored Version is exactly the 3.9 string to 4.0. It adds work-code,
    ''' last-ping and employee detail columns, and replaces VisitorLogs with a new layout. It
    ''' creates the visitor, visitor fingerprint, vehicle, vehicle log and work-code tables, then
    ''' back-fills defaults and stamps 4.0. It must run before UPdateVersion40to41, which only acts
    ''' on the string written at the end here.
    ''' </summary>
    Public Shared Sub UPdateVersion39to40()

        setupDB()

        Dim MyDataReader As OleDbDataReader
        Dim oCmd As OleDbCommand
        ' Starts empty so that, when MasterSettings returns no row, the version test below fails
        ' and nothing is changed.
        Dim ReleaseVersion As String = ""

        oCmd = New OleDbCommand
        ' Only the first row returned is examined; any further MasterSettings rows are ignored.
        oCmd.CommandText = "select Version from MasterSettings"
        MyDataReader = MyExecuteReader(oCmd)
        If MyDataReader.Read Then
            ReleaseVersion = MyDataReader.Item("Version")
        End If
        ' The reader is closed before oCmd is reused for the upgrade statements below.
        MyDataReader.Close()

        ' Exact string comparison: a database stamped 4.0 or later, or holding any other value,
        ' skips the whole block, so calling this sub a second time makes no second round of
        ' changes.
        If ReleaseVersion = "eTimeTrackLite 3.9" Then
            ' DBTypeCode picks the SQL dialect for the schema changes. There is no Case Else, so
            ' an unlisted code gets no new columns or tables, yet the shared updates after End
            ' Select still run.
            Select Case DBTypeCode
                ' Oracle-style branch: there is no identity column type here, so each new numbered
                ' table is paired with a BEFORE INSERT trigger that fills its key, followed by
                ' ALTER TRIGGER ... ENABLE.
                Case "123"

                    oCmd.CommandText = "ALTER TABLE DeviceLogs ADD  WORKCODE  varchar2(255) "
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "ALTER TABLE Devices ADD  LASTPING  DATE "
                    MyExecuteNonQuery(oCmd)

                    ' In this dialect several columns are added in one statement by wrapping them
                    ' in parentheses.
                    oCmd.CommandText = "ALTER TABLE Employees ADD (  BLOODGROUP varchar2(255) , WORKPLACE varchar2(255), EXTENSIONNO varchar2(255))"
                    MyExecuteNonQuery(oCmd)

                    ' VisitorLogs is dropped so it can be recreated below with the new column
                    ' layout; any rows it held are discarded with it.
                    oCmd.CommandText = "Drop Table VisitorLogs"
                    MyExecuteNonQuery(oCmd)

                    ' VISITORID has no identity clause here; its value comes from the TGR_VISITORS
                    ' trigger created next whenever an insert omits it.
                    oCmd.CommandText = "CREATE TABLE VISITORS ( " & _
                                       "VISITORID NUMBER(10,0) NOT NULL ENABLE  , " & _
                                       "VISITORNAME VARCHAR2(255), " & _
                                       "VISITORCOMPANY VARCHAR2(255), " & _
                                       "ISREGULARVISITOR NUMBER(10,0), " & _
                                       "ISVIPVISITOR NUMBER(10,0), " & _
                                       "VISITORDESIGNATION VARCHAR2(255)," & _
                                       "VISITORLOCATION VARCHAR2(255), " & _
                                       "VISITORADDRESS VARCHAR2(4000), " & _
                                       "VISITORPHONENO VARCHAR2(255)," & _
                                       "VISITORMOBILENO VARCHAR2(255)," & _
                                       "VISITOREMAIL VARCHAR2(255)," & _
                                       "VISITORTYPE VARCHAR2(255), " & _
                                       "VISITORREMARKS VARCHAR2(4000), " & _
                                       "RECORDSTATUS NUMBER(10,0) DEFAULT 1,CONSTRAINT VISITOR_PK PRIMARY KEY (VISITORID))"
                    MyExecuteNonQuery(oCmd)

                    ' The trigger fires only when the insert supplies no VISITORID, and then uses
                    ' the current maximum plus one. On an empty table MAX is NULL, NVL turns it
                    ' into 0 and the first row gets 1; with existing ids 1 to 7 the next insert
                    ' gets 8. Chr(34) wraps the trigger and table names in double quotes.
                    oCmd.CommandText = "CREATE OR REPLACE TRIGGER  " & Chr(34) & "TGR_VISITORS" & Chr(34) & " BEFORE insert on " & Chr(34) & "VISITORS" & Chr(34) & " for each row  WHEN (new.VISITORID IS NULL) begin SELECT (SELECT NVL(MAX(VISITORID),0)+1  FROM VISITORS) INTO :new.VISITORID FROM   dual; end;"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "ALTER TRIGGER  " & Chr(34) & "TGR_VISITORS" & Chr(34) & " ENABLE"
                    MyExecuteNonQuery(oCmd)

                    ' VISITORLOGS refers to visitors and employees only through plain VISITORID
                    ' and EMPLOYEEID numbers; no foreign keys are declared in any branch.
                    oCmd.CommandText = "CREATE TABLE VISITORLOGS ( " & _
                                       "VISITORLOGID   NUMBER(10,0) NOT NULL ENABLE  , " & _
                                       "VISITORID NUMBER(10,0), " & _
                                       "EMPLOYEEID NUMBER(10,0), " & _
                                       "PURPOSE  VARCHAR2(255), " & _
                                       "VISITORINTIME DATE, " & _
                                       "VISITOROUTTIME DATE ," & _
                                       "GATENO VARCHAR2(255), " & _
                                       "ISALONE NUMBER(10,0)," & _
                                       "VEHICLETYPE VARCHAR2(255)," & _
                                       "VECHILEREGNO VARCHAR2(255)," & _
                                       "VISITORLOGREMARKS VARCHAR2(4000)," & _
                                       "VISITORSTATUS VARCHAR2(255) ," & _
                                       "IDCARD VARCHAR2(255)," & _
                                       "NOOFPEOPLE VARCHAR2(255), " & _
                                       "BADGEVALIDITY VARCHAR2(255), " & _
                                       "MATERIALCARRIED VARCHAR2(4000), " & _
                                       "CONSTRAINT VISITORLOG_PK PRIMARY KEY (VISITORLOGID))"
                    MyExecuteNonQuery(oCmd)

                    ' Same max-plus-one key trigger as TGR_VISITORS, here filling VISITORLOGID.
                    oCmd.CommandText = "CREATE OR REPLACE TRIGGER  " & Chr(34) & "TGR_VISITORLOGS" & Chr(34) & " BEFORE insert on " & Chr(34) & "VISITORLOGS" & Chr(34) & " for each row  WHEN (new.VISITORLOGID IS NULL) begin SELECT (SELECT NVL(MAX(VISITORLOGID),0)+1  FROM VISITORLOGS) INTO :new.VISITORLOGID FROM   dual; end;"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "ALTER TRIGGER  " & Chr(34) & "TGR_VISITORLOGS" & Chr(34) & " ENABLE"
                    MyExecuteNonQuery(oCmd)

                    ' Fingerprint templates are stored as text of up to 4000 characters in each of
                    ' two columns, tied to a visitor only by the VISITORID value.
                    oCmd.CommandText = "CREATE TABLE VISITORFINGERPRINTS (  " & _
                                       "VISITORFINGERPRINTID  NUMBER(10,0)  NOT NULL ENABLE  , " & _
                                       "VISITORID NUMBER(10,0), " & _
                                       "FPTEMPLATE1 VARCHAR2(4000), " & _
                                       "FPTEMPLATE2 VARCHAR2(4000), " & _
                                       "CONSTRAINT VISITORFINGERPRINT_PK PRIMARY KEY (VISITORFINGERPRINTID))"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE OR REPLACE TRIGGER  " & Chr(34) & "TGR_VISITORFINGERPRINTS" & Chr(34) & " BEFORE insert on " & Chr(34) & "VISITORFINGERPRINTS" & Chr(34) & " for each row  WHEN (new.VISITORFINGERPRINTID IS NULL) begin SELECT (SELECT NVL(MAX(VISITORFINGERPRINTID),0)+1  FROM VISITORFINGERPRINTS) INTO :new.VISITORFINGERPRINTID  FROM   dual; end;"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "ALTER TRIGGER  " & Chr(34) & "TGR_VISITORFINGERPRINTS" & Chr(34) & " ENABLE"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE TABLE VEHICLES ( " & _
                                       "VEHICLEID NUMBER(10,0) NOT NULL ENABLE, " & _
                                       "VEHICLENUMBER VARCHAR2(255), " & _
                                       "VEHICLEBRAND VARCHAR2(255), " & _
                                       "VEHICLEMODEL VARCHAR2(255), " & _
                                       "VEHICLEEDITION VARCHAR2(255), " & _
                                       "VEHICLEOWNERNAME VARCHAR2(255), " & _
                                       "VEHICLEOWNERPHONENUMBER VARCHAR2(255)," & _
                                       "VEHICLETYPE VARCHAR2(255), " & _
                                       "RECORDSTATUS NUMBER(10,0) DEFAULT 1 , CONSTRAINT VEHICLE_PK PRIMARY KEY (VEHICLEID))"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE OR REPLACE TRIGGER  " & Chr(34) & "TGR_VEHICLES" & Chr(34) & " BEFORE insert on " & Chr(34) & "VEHICLES" & Chr(34) & " for each row  WHEN (new.VEHICLEID IS NULL) begin SELECT (SELECT NVL(MAX(VEHICLEID),0)+1  FROM VEHICLES) INTO :new.VEHICLEID FROM   dual; end;"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "ALTER TRIGGER  " & Chr(34) & "TGR_VEHICLES" & Chr(34) & " ENABLE"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE TABLE VEHICLELOGS ( " & _
                                       "VEHICLELOGID NUMBER(10,0) NOT NULL ENABLE, " & _
                                       "VEHICLEID NUMBER(10,0), " & _
                                       "CONCERNPERSON NUMBER(10,0), " & _
                                       "PURPOSEOFENTRY  VARCHAR2(255), " & _
                                       "VEHICLEINTIME DATE, " & _
                                       "VEHICLEOUTTIME DATE ," & _
                                       "GATENUMBER VARCHAR2(255), " & _
                                       "MATERIALCARRIEDINSIDE VARCHAR2(4000), " & _
                                       "STATUS VARCHAR2(255), " & _
                                       "BADGEVALIDITY VARCHAR2(255), " & _
                                       "BADGEREMARKS VARCHAR2(4000), " & _
                                       "CONSTRAINT VEHICLELOG_PK PRIMARY KEY (VEHICLELOGID))"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE OR REPLACE TRIGGER  " & Chr(34) & "TGR_VEHICLELOGS" & Chr(34) & " BEFORE insert on " & Chr(34) & "VEHICLELOGS" & Chr(34) & " for each row  WHEN (new.VEHICLELOGID IS NULL) begin SELECT (SELECT NVL(MAX(VEHICLELOGID),0)+1  FROM VEHICLELOGS) INTO :new.VEHICLELOGID FROM   dual; end;"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "ALTER TRIGGER  " & Chr(34) & "TGR_VEHICLELOGS" & Chr(34) & " ENABLE"
                    MyExecuteNonQuery(oCmd)

                    ' WORKCODE is a caller-supplied text primary key, so this table gets no
                    ' trigger, and the '0' row inserted after the dialect block must be unique.
                    oCmd.CommandText = "CREATE TABLE WORKCODES ( " & _
                                       "WORKCODE   VARCHAR2(255) NOT NULL ENABLE, " & _
                                       "WORKCODENAME VARCHAR2(255), " & _
                                       "DESCRIPTION VARCHAR2(255),CONSTRAINT WORKCODE_PK PRIMARY KEY (WORKCODE))"
                    MyExecuteNonQuery(oCmd)

                    ' Adds the column that the later shared statement sets to an empty string.
                    oCmd.CommandText = "ALTER TABLE MasterSettings ADD  VehiclePhotoPath varchar2(255)"
                    MyExecuteNonQuery(oCmd)


                ' SQL Server-style branch: Int identity(1,1) columns number rows automatically, so
                ' no triggers are created. Constraint names match the Oracle branch except for
                ' WorkCodes, whose key is declared inline.
                Case "789"
                    oCmd.CommandText = "ALTER TABLE DeviceLogs ADD  WorkCode  nvarchar(255) "
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "ALTER TABLE Devices ADD  LastPing  datetime "
                    MyExecuteNonQuery(oCmd)

                    ' In this dialect several new columns follow a single ADD as a comma list.
                    oCmd.CommandText = "ALTER TABLE Employees ADD  BLOODGROUP  nvarchar(255), WorkPlace nvarchar(255), ExtensionNo nvarchar(255) "
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "Drop Table VisitorLogs"
                    MyExecuteNonQuery(oCmd)

                    ' identity(1,1) starts at 1 and adds 1 per row, so the first visitor gets id 1
                    ' and the next gets 2 without a trigger.
                    oCmd.CommandText = "CREATE TABLE Visitors ( " & _
                                       "VisitorId Int identity(1,1), VisitorName nVarchar(255), " & _
                                       "VisitorCompany nVarchar(255), " & _
                                       "IsRegularVisitor int, " & _
                                       "IsVIPVisitor int, " & _
                                       "VisitorDesignation nVarchar(255)," & _
                                       "VisitorLocation nVarchar(255), " & _
                                       "VisitorAddress nVarchar(4000)," & _
                                       "VisitorPhoneNo nVarchar(255)," & _
                                       "VisitorMobileNo nVarchar(255) ," & _
                                       "VisitorEMail nVarchar(255)," & _
                                       "VisitorType nVarchar(255), " & _
                                       "VisitorRemarks nVarchar(255), " & _
                                       "RecordStatus int Default 1 , " & _
                                       "CONSTRAINT VISITOR_PK PRIMARY KEY (VisitorId))"

                    MyExecuteNonQuery(oCmd)

                    ' Recreated after the drop above with the same column set as the other
                    ' dialects.
                    oCmd.CommandText = "CREATE TABLE VisitorLogs ( " & _
                                       "VisitorLogId  Int identity(1,1), " & _
                                       "VisitorId int, " & _
                                       "EmployeeId int, " & _
                                       "Purpose  nVarchar(255), " & _
                                       "VisitorIntime DateTime, " & _
                                       "VisitorOutTime DateTime ," & _
                                       "GateNo nVarchar(255), " & _
                                       "IsAlone int," & _
                                       "VehicleType nVarchar(255)," & _
                                       "VechileRegNo nVarchar(255) ," & _
                                       "VisitorLogRemarks nVarchar(4000) ," & _
                                       "VisitorStatus nVarchar(255), " & _
                                       "IdCard nVarchar(255) ," & _
                                       "NoofPeople nVarchar(255) , " & _
                                       "BadgeValidity nVarchar(255), " & _
                                       "MaterialCarried nVarchar(4000), " & _
                                       " CONSTRAINT VISITORLOG_PK PRIMARY KEY (VisitorLogId))"

                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE TABLE VisitorFingerPrints ( " & _
                                       " VisitorFingerPrintId   Int identity(1,1), " & _
                                       "VisitorId int, " & _
                                       "FPTemplate1 nVarchar(4000), " & _
                                       "FPTemplate2 nVarchar(4000), " & _
                                       "CONSTRAINT VISITORFINGERPRINT_PK PRIMARY KEY (VisitorFingerPrintId))"

                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE TABLE Vehicles ( VehicleId  Int identity(1,1), " & _
                                       "VehicleNumber nVarchar(255), " & _
                                       "VehicleBrand nVarchar(255), " & _
                                       "VehicleModel nVarchar(255), " & _
                                       "VehicleEdition nVarchar(255), " & _
                                       "VehicleOwnerName nVarchar(255) ," & _
                                       "VehicleOwnerPhoneNumber nVarchar(255)," & _
                                       "VehicleType nVarchar(255), " & _
                                       "RecordStatus int Default 1, " & _
                                       "CONSTRAINT VEHICLE_PK PRIMARY KEY (VehicleId))"

                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE TABLE VehicleLogs ( " & _
                                       "VehicleLogId   Int identity(1,1), " & _
                                       "VehicleId int , " & _
                                       "ConcernPerson int ," & _
                                       " PurposeOfEntry  nVarchar(255), " & _
                                       "VehicleInTime DateTime, " & _
                                       "VehicleOutTime DateTime ,GateNumber nVarchar(255)," & _
                                       "MaterialCarriedInside nVarchar(4000) , " & _
                                       "Status nVarchar(255) , " & _
                                       "BadgeValidity nVarchar(255), " & _
                                       "BadgeRemarks nVarchar(255), " & _
                                       "CONSTRAINT VEHICLELOG_PK PRIMARY KEY (VehicleLogId))"

                    MyExecuteNonQuery(oCmd)

                    ' Key width differs by dialect: 255 in the Oracle branch, 50 here and in the
                    ' Access-style branch. Work codes must therefore stay within 50 characters to
                    ' fit every database.
                    oCmd.CommandText = "CREATE TABLE WorkCodes ( " & _
                                       "WorkCode nvarchar(50) Primary Key, " & _
                                       "WorKCodeName nvarchar(255)," & _
                                       "Description nvarchar(4000))"

                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "ALTER TABLE MasterSettings ADD  VehiclePhotoPath nvarchar(255)"
                    MyExecuteNonQuery(oCmd)

                ' Access-style (Jet) branch: uses ADD Column, Text(n), memo and AUTOINCREMENT key
                ' columns, with each primary key declared inline rather than as a named
                ' constraint.
                Case "319"

                    oCmd.CommandText = "ALTER TABLE DeviceLogs ADD Column WorkCode Text(255) "
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "ALTER TABLE Employees ADD Column BloodGroup Text(255) ,WorkPlace Text(255), ExtensionNo Text(255)"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "ALTER TABLE Devices ADD Column LastPing DateTime "
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "Drop Table VisitorLogs"
                    MyExecuteNonQuery(oCmd)

                    ' IsRegularVisitor and IsVIPVisitor are Bit columns here, where the other
                    ' branches use integers.
                    oCmd.CommandText = "CREATE TABLE Visitors ( " & _
                                        "VisitorId   AUTOINCREMENT Not Null Primary key, " & _
                                        "VisitorName Text(255), " & _
                                        "VisitorCompany Text(255), " & _
                                        "IsRegularVisitor Bit, " & _
                                        "IsVIPVisitor Bit, " & _
                                        "VisitorDesignation Text(255) ,VisitorLocation Text  (255), " & _
                                        "VisitorAddress memo ,VisitorPhoneNo Text (255),VisitorMobileNo Text (255) ,VisitorEMail Text(255) ,VisitorType Text(255), " & _
                                        "VisitorRemarks memo, RecordStatus NUMBER )"

                    MyExecuteNonQuery(oCmd)

                    ' AUTOINCREMENT numbers the key itself, so neither a named constraint nor a
                    ' trigger is needed in this dialect.
                    oCmd.CommandText = "CREATE TABLE VisitorLogs ( VisitorLogId   AUTOINCREMENT Not Null Primary key, " & _
                                        "VisitorId NUMBER, " & _
                                        "EmployeeId NUMBER, " & _
                                        "Purpose  Text (255), " & _
                                        "VisitorIntime DateTime, " & _
                                        "VisitorOutTime DateTime ,GateNo Text  (255)," & _
                                        " IsAlone Bit ,VehicleType Text (255),VechileRegNo Text (255) ," & _
                                        "VisitorLogRemarks memo ," & _
                                        "VisitorStatus Text(255),IdCard Text(255),NoofPeople Text  (255) ," & _
                                        " BadgeValidity Text  (255), MaterialCarried memo)"

                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE TABLE VisitorFingerPrints (  VisitorFingerPrintId   AUTOINCREMENT Not Null Primary key," & _
                                       " VisitorId Number, " & _
                                       "FPTemplate1 memo, FPTemplate2 memo)"

                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE TABLE Vehicles ( VehicleId   AUTOINCREMENT Not Null Primary key, " & _
                                        "VehicleNumber Text(255), " & _
                                        "VehicleBrand Text(255), " & _
                                        "VehicleModel Text(255), " & _
                                        "VehicleEdition Text(255), " & _
                                        "VehicleOwnerName Text(255) ,VehicleOwnerPhoneNumber Text  (255)," & _
                                        "VehicleType Text  (255), " & _
                                        " RecordStatus NUMBER )"

                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE TABLE VehicleLogs ( VehicleLogId   AUTOINCREMENT Not Null Primary key, " & _
                                       "VehicleId NUMBER, " & _
                                       "ConcernPerson NUMBER, " & _
                                       "PurposeOfEntry  Text (255), " & _
                                       "VehicleInTime DateTime, " & _
                                       "VehicleOutTime DateTime ,GateNumber Text  (255)," & _
                                       "MaterialCarriedInside memo , " & _
                                       "Status Text  (255) , " & _
                                       "BadgeValidity Text  (255), BadgeRemarks memo)"

                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE TABLE WorkCodes ( WorkCode   Text (50) Not Null Primary key," &
                                       " WorKCodeName Text (255)," & _
                                       " Description memo)"


                    MyExecuteNonQuery(oCmd)

                    ' Access-style ALTER TABLE takes the Column keyword, which the other two
                    ' branches omit.
                    oCmd.CommandText = "ALTER TABLE MasterSettings ADD Column VehiclePhotoPath Text(255)"
                    MyExecuteNonQuery(oCmd)

            End Select

            ' From here on the statements are the same for every dialect. Existing DeviceLogs rows
            ' get work code '0', matching the WorkCodes row inserted further down.
            oCmd.CommandText = "Update DeviceLogs set WorkCode = '0' "
            MyExecuteNonQuery(oCmd)

            ' Sets the three new Employees columns to empty strings on every existing row.
            oCmd.CommandText = "Update Employees set BloodGroup = '' ,WorkPlace='' , ExtensionNo='' "
            MyExecuteNonQuery(oCmd)

            ' Oracle needs TO_DATE to turn the text into a DATE, while the other dialects accept
            ' the quoted '1900-01-01' literal. Every device starts with this fixed early date as
            ' its LastPing.
            If DBTypeCode = "123" Then
                oCmd.CommandText = "Update Devices set LastPing = TO_DATE('1900-01-01','YYYY-MM-DD')"
            Else
                oCmd.CommandText = "Update Devices set LastPing = '1900-01-01'"
            End If
            MyExecuteNonQuery(oCmd)

            ' Adds the ManageWorkCode permission under id 85. The version guard keeps this insert
            ' from being reached twice for the same database.
            oCmd.CommandText = "insert into Permissions(PermissionId,Permission) values(85,'ManageWorkCode')"
            MyExecuteNonQuery(oCmd)

            ' Starts VehiclePhotoPath as an empty string on the settings row.
            oCmd.CommandText = "Update  MasterSettings set VehiclePhotoPath=''"
            MyExecuteNonQuery(oCmd)

            ' Seeds work code '0' so the value just written into every DeviceLogs row has a
            ' matching WorkCodes entry.
            oCmd.CommandText = "Insert into WorkCodes(WorkCode,WorkCodeName,Description) values('0','0','')"
            MyExecuteNonQuery(oCmd)

            ' Written last, so the stamp advances only after every earlier statement in the block
            ' has been issued; UPdateVersion40to41 looks for exactly this string.
            oCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 4.0'"
            MyExecuteNonQuery(oCmd)

        End If

    End Sub


    ''' <summary>
    ''' Moves a 4.0 database to 4.1 by adding MasterSettings.IsAutoClearLogs in the current dialect,
    ''' setting it to 0 and stamping 4.1. It ends with UnloadDB(False), which runs whether or not
    ''' the version matched.
    ''' </summary>
    Public Shared Sub UPdateVersion40to41()

        setupDB()

        Dim MyDataReader As OleDbDataReader
        Dim oCmd As OleDbCommand
        Dim ReleaseVersion As String = ""

        oCmd = New OleDbCommand
        oCmd.CommandText = "select Version from MasterSettings"
        MyDataReader = MyExecuteReader(oCmd)
        ' If MasterSettings is empty, Read returns False and ReleaseVersion keeps its empty start
        ' value, so the upgrade block is skipped.
        If MyDataReader.Read Then
            ReleaseVersion = MyDataReader.Item("Version")
        End If
        MyDataReader.Close()

        If ReleaseVersion = "eTimeTrackLite 4.0" Then
            ' Only the column type differs by dialect (NUMBER(10,0), int or BIT), and the value 0
            ' set below fits all three.
            Select Case DBTypeCode
                Case "123"

                    oCmd.CommandText = "ALTER TABLE MasterSettings ADD  IsAutoClearLogs NUMBER(10,0) "
                    MyExecuteNonQuery(oCmd)

                Case "789"
                    oCmd.CommandText = "ALTER TABLE MasterSettings ADD  IsAutoClearLogs int"
                    MyExecuteNonQuery(oCmd)

                Case "319"
                    oCmd.CommandText = "ALTER TABLE MasterSettings ADD Column IsAutoClearLogs BIT"
                    MyExecuteNonQuery(oCmd)

            End Select

            ' Sets the new column to 0 on every MasterSettings row before the version is stamped.
            oCmd.CommandText = "Update MasterSettings set IsAutoClearLogs = 0"
            MyExecuteNonQuery(oCmd)

            oCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 4.1'"
            MyExecuteNonQuery(oCmd)

        End If

        UnloadDB(False)

    End Sub

    ''' <summary>
    ''' Moves a 4.1 database to 4.2. It adds a DeviceType column and three late/absence columns on
    ''' Categories, and creates CanteenItems and CanteenTimings. It then rewrites devices 1 and 2 as
    ''' manual-entry devices for attendance and canteen, adds permission 86, calls AddCanteenDetails
    ''' and stamps 4.2.
    ''' </summary>
    Public Shared Sub UPdateVersion41to42()

        setupDB()

        Dim MyDataReader As OleDbDataReader
        Dim oCmd As OleDbCommand
        Dim ReleaseVersion As String = ""

        oCmd = New OleDbCommand
        oCmd.CommandText = "select Version from MasterSettings"
        MyDataReader = MyExecuteReader(oCmd)
        If MyDataReader.Read Then
            ReleaseVersion = MyDataReader.Item("Version")
        End If
        MyDataReader.Close()

        If ReleaseVersion = "eTimeTrackLite 4.1" Then

            Select Case DBTypeCode
                Case "123"

                    ' The Oracle branch repeats the earlier pattern: each new numbered table gets
                    ' a max-plus-one key trigger followed by an explicit ENABLE.
                    oCmd.CommandText = "ALTER TABLE Devices ADD  DEVICETYPE  varchar2(255)  "
                    MyExecuteNonQuery(oCmd)
                    oCmd.CommandText = "ALTER TABLE Categories ADD (  MarkAsAbsentForLate NUMBER(10,0) , ContiousLateDay NUMBER(10,0), AbsentDayType varchar2(255))"
                    MyExecuteNonQuery(oCmd)

                    ' EMPLOYEECONTRIBUTION and EMPLOYERCONTRIBUTION are stored as text in every
                    ' dialect, not as numbers.
                    oCmd.CommandText = "CREATE TABLE CANTEENITEMS (CANTEENITEMID NUMBER(10,0) NOT NULL ENABLE, CANTEENITEMNAME VARCHAR2(255), CANTEENITEMCODE VARCHAR2(255), CANTEENITEMSNAME VARCHAR2(255), EMPLOYEECONTRIBUTION VARCHAR2(255), EMPLOYERCONTRIBUTION VARCHAR2(255) , CONSTRAINT CANTEENITEM_PK PRIMARY KEY (CANTEENITEMID))"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE OR REPLACE TRIGGER  " & Chr(34) & "TGR_CANTEENITEMS" & Chr(34) & " BEFORE insert on " & Chr(34) & "CANTEENITEMS" & Chr(34) & " for each row  WHEN (new.CANTEENITEMID IS NULL) begin SELECT (SELECT NVL(MAX(CANTEENITEMID),0)+1  FROM CANTEENITEMS) INTO :new.CANTEENITEMID FROM   dual; end;"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "ALTER TRIGGER  " & Chr(34) & "TGR_CANTEENITEMS" & Chr(34) & " ENABLE"
                    MyExecuteNonQuery(oCmd)

                    ' BEGINTIME and ENDTIME are text columns too. ITEMSALLOWED is 2000 characters
                    ' here and in the SQL Server branch, but memo in the Access-style branch.
                    oCmd.CommandText = "CREATE TABLE CANTEENTIMINGS (CANTEENTIMINGID NUMBER(10,0) NOT NULL ENABLE, CANTEENTIMINGNAME VARCHAR2(255), CANTEENTIMINGCODE VARCHAR2(255), ITEMSALLOWED VARCHAR2(2000), BEGINTIME VARCHAR2(255), ENDTIME VARCHAR2(255) , DEFAULTITEM VARCHAR2(255) , CONSTRAINT CANTEENTIMING_PK PRIMARY KEY (CANTEENTIMINGID))"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE OR REPLACE TRIGGER  " & Chr(34) & "TGR_CANTEENTIMINGS" & Chr(34) & " BEFORE insert on " & Chr(34) & "CANTEENTIMINGS" & Chr(34) & " for each row  WHEN (new.CANTEENTIMINGID IS NULL) begin SELECT (SELECT NVL(MAX(CANTEENTIMINGID),0)+1  FROM CANTEENTIMINGS) INTO :new.CANTEENTIMINGID FROM   dual; end;"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "ALTER TRIGGER  " & Chr(34) & "TGR_CANTEENTIMINGS" & Chr(34) & " ENABLE"
                    MyExecuteNonQuery(oCmd)

                Case "789"
                    oCmd.CommandText = "ALTER TABLE Devices ADD  DeviceType  nvarchar(255) "
                    MyExecuteNonQuery(oCmd)
                    oCmd.CommandText = "ALTER TABLE Categories ADD  MarkAsAbsentForLate  int, ContiousLateDay int, AbsentDayType nvarchar(255) "
                    MyExecuteNonQuery(oCmd)

                    ' identity(1,1) numbering takes the place of the Oracle triggers for both
                    ' canteen tables.
                    oCmd.CommandText = "CREATE TABLE CanteenItems ( CanteenItemId  Int identity(1,1), CanteenItemName nVarchar(255), CanteenItemCode nVarchar(255), CanteenItemSName nVarchar(255), EmployeeContribution nVarchar(255), EmployerContribution nVarchar(255) , CONSTRAINT CANTEENITEM_PK PRIMARY KEY (CanteenItemId))"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE TABLE CanteenTimings ( CanteenTimingId  Int identity(1,1), CanteenTimingName nVarchar(255), CanteenTimingCode nVarchar(255), ItemsAllowed nVarchar(2000), BeginTime nVarchar(255), EndTime nVarchar(255) ,DefaultItem nVarchar(255), CONSTRAINT CANTEENTIMING_PK PRIMARY KEY (CanteenTimingId))"
                    MyExecuteNonQuery(oCmd)


                Case "319"
                    oCmd.CommandText = "ALTER TABLE Devices ADD Column DeviceType Text(255) "
                    MyExecuteNonQuery(oCmd)
                    ' MarkAsAbsentForLate is a BIT here and an integer in the other two branches.
                    oCmd.CommandText = "ALTER TABLE Categories ADD Column MarkAsAbsentForLate BIT ,ContiousLateDay NUMBER, AbsentDayType Text(255)"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE TABLE CanteenItems ( CanteenItemId   AUTOINCREMENT Not Null Primary key, CanteenItemName Text(255), CanteenItemCode Text(255), CanteenItemSName Text(255), EmployeeContribution Text(255), EmployerContribution Text(255) )"
                    MyExecuteNonQuery(oCmd)

                    oCmd.CommandText = "CREATE TABLE CanteenTimings ( CanteenTimingId   AUTOINCREMENT Not Null Primary key, CanteenTimingName Text(255), CanteenTimingCode Text(255), ItemsAllowed memo, BeginTime Text(255), EndTime Text(255), DefaultItem Text(255))"
                    MyExecuteNonQuery(oCmd)

            End Select

            ' Every existing device is first classed as 'Attendance'. The device 2 update below
            ' then overrides its own row, so after both statements device 2 reads 'Canteen' and
            ' every other device reads 'Attendance'.
            oCmd.CommandText = "Update Devices set DeviceType = 'Attendance'"
            MyExecuteNonQuery(oCmd)

            ' Gives every category the same starting values for the three new columns.
            oCmd.CommandText = "Update Categories set MarkAsAbsentForLate = '0',ContiousLateDay=0,AbsentDayType=''"
            MyExecuteNonQuery(oCmd)

            ' Overwrites device 1's names, connection fields and type with fixed manual-entry
            ' values; if no row has DeviceId 1, the update changes nothing.
            oCmd.CommandText = "Update Devices set DeviceFName='Manual Entry(Attendance)',DeviceSName='ME(Attendance)',SerialNumber='',DeviceDirection='inout',ConnectionType='Tcp/IP',IpAddress='',BaudRate='',ComPort='', CommKey='0', DeviceType='Attendance' where DeviceId= 1"
            MyExecuteNonQuery(oCmd)

            oCmd.CommandText = "Update Devices set DeviceFName='Manual Entry(Canteen)',DeviceSName='ME(Canteen)',SerialNumber='',DeviceDirection='inout',ConnectionType='Tcp/IP',IpAddress='',BaudRate='',ComPort='', CommKey='0', DeviceType='Canteen' where DeviceId= 2"
            MyExecuteNonQuery(oCmd)

            oCmd.CommandText = "insert into Permissions(PermissionId,Permission) values(86,'ManageCanteen')"
            MyExecuteNonQuery(oCmd)

            ' Called only after the canteen tables exist, in whichever dialect branch ran, and
            ' after permission 86 has been inserted.
            AddCanteenDetails()

            ' The stamp is written after AddCanteenDetails returns, so UPdateVersion42to43 sees
            ' 4.2 only once that call has completed.
            oCmd.CommandText = "Update MasterSettings set Version='eTimeTrackLite 4.2'"
            MyExecuteNonQuery(oCmd)

        End If

    End Sub

    ''' <summary>
    ''' Moves a 4.2 database to 4.3 with data-only changes. It renames one report and three canteen
    ''' records by exact old value and stamps 4.3. No statement differs by dialect, so there is no
    ''' DBTypeCode switch.
    ''' </summary>
    Public Shared Sub UPdateVersion42to43()

        setupDB()

        Dim MyDataReader As OleDbDataReader
        Dim oCmd As OleDbCommand
        Dim ReleaseVersion As String = ""

        oCmd = New OleDbCommand
        oCmd.CommandText = "select Version from MasterSettings"
        MyDataReader = MyExecuteReader(oCmd)
        If MyDataReader.Read Then
            ReleaseVersion = MyDataReader.Item("Version")
        End If
        MyDataReader.Close()

        If ReleaseVersion = "eTimeTrackLite 4.2" Then

            ' Each WHERE matches the exact stored old text, so rows that already carry a different
            ' name are left alone, and zero matching rows is not an error.
            oCmd.CommandText = "Update ReportCustom set ReportName = 'Attendance Logs' where ReportName='Attenedance Logs'"
            MyExecuteNonQuery(oCmd)
            ' The short name is rewritten together with the display name, and the timing updates
            ' below likewise set Name and Code to the same new value.
            oCmd.CommandText = "Update CanteenItems set CanteenItemName = 'Snacks', CanteenItemSName='Snacks' where CanteenItemName='Snakes'"
            MyExecuteNonQuery(oCmd)
            oCmd.CommandText = "Update CanteenTimings set CanteenTimingName = 'Snacks1', CanteenTimingCode='Snacks1' where CanteenTimingName='Snakes1'"
            MyExecuteNonQuery(oCmd)
            oCmd.CommandText = "Update CanteenTimings set CanteenTimingName = 'Snacks2', CanteenTimingCode='Snacks2' where CanteenTimingName='Snakes2'"
            MyExecuteNonQuery(oCmd)

            ' Stamped last, after all four renames have been issued, following the same pattern as
            ' the earlier steps.
            oCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 4.3'"
            MyExecuteNonQuery(oCmd)
        End If

    End Sub


End Class

End Namespace
