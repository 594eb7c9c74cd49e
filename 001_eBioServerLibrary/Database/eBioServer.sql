-- eBioServer database: schema and first data, for SQLite.
--
-- The library talks "MS SQL Server" through System.Data.OleDb; on this platform the OleDb
-- stand-in (stubs/OleDb) hands every command on to one SQLite file. Create that file once with
--
--     sqlite3 <data dir>/<DatabaseName>.db < eBioServer.sql
--
-- where <data dir> is the stand-in's data folder (EBIO_SQL_DATA, else App_Data beside the
-- application) and <DatabaseName> the database line of Settings.txt.
-- Tables and column names are those the library's SQL uses. Identity columns are
-- INTEGER PRIMARY KEY AUTOINCREMENT, other integers INT, dates DATETIME, and text
-- NVARCHAR(n) COLLATE NOCASE, since SQL Server compares text ignoring case. Flags hold
-- -1/0 as the code writes them (CInt of a Boolean).
-- The month tables DeviceLogs_<M>_<YYYY> are created by the library when punches arrive.
-- The data is at the last version step, so login runs only UPdateVersion66to67.

BEGIN TRANSACTION;

-- Settings, licence string and memo texts (one row).
CREATE TABLE MasterSettings (
    MasterSettingId INTEGER PRIMARY KEY AUTOINCREMENT,
    IsAlphaNumericEmployeeCode INT,
    IsDeviceCodeSame INT,
    IsFixedShift INT,
    ShiftBeginTime NVARCHAR(50) COLLATE NOCASE,
    ShiftEndTime NVARCHAR(50) COLLATE NOCASE,
    ExtraHourShiftExpires INT,
    AttendanceYearStartDate NVARCHAR(50) COLLATE NOCASE,
    AttendanceYearStartMonth NVARCHAR(50) COLLATE NOCASE,
    PunchBeginDuration INT,
    MinDiffBetweenTwoPunch INT,
    IsAutoBackUp INT,
    BackUpdays INT,
    AutoBackuppath NVARCHAR(255) COLLATE NOCASE,
    LastBackUpDate DATETIME,
    IsAutoShift INT,
    IsAutoClearLogs INT,
    MemoAbsentSubject NVARCHAR(2000) COLLATE NOCASE,
    MemoLateEarlySubject NVARCHAR(2000) COLLATE NOCASE,
    MemoMissedPunchSubject NVARCHAR(2000) COLLATE NOCASE,
    MemoSignature NVARCHAR(2000) COLLATE NOCASE,
    MemoAbsentText NVARCHAR(2000) COLLATE NOCASE,
    MemoLateEarlyText NVARCHAR(2000) COLLATE NOCASE,
    MemoMissedPunchText NVARCHAR(2000) COLLATE NOCASE,
    MemoHalfDayForLateEarlySubject NVARCHAR(4000) COLLATE NOCASE,
    MemoHalfDayForLateEarlyText NVARCHAR(4000) COLLATE NOCASE,
    EmployeePhotoPath NVARCHAR(255) COLLATE NOCASE,
    VisitorPhotoPath NVARCHAR(255) COLLATE NOCASE,
    VisitorFingerPrintPath NVARCHAR(255) COLLATE NOCASE,
    VehiclePhotoPath NVARCHAR(255) COLLATE NOCASE,
    LiecenceKey NVARCHAR(4000) COLLATE NOCASE,
    Version NVARCHAR(255) COLLATE NOCASE,
    C1 NVARCHAR(255) COLLATE NOCASE,
    C2 NVARCHAR(255) COLLATE NOCASE,
    C3 NVARCHAR(255) COLLATE NOCASE,
    C4 NVARCHAR(255) COLLATE NOCASE,
    C5 NVARCHAR(255) COLLATE NOCASE
);

-- Users and what they may do.
CREATE TABLE Users (
    UserId INTEGER PRIMARY KEY AUTOINCREMENT,
    LoginName NVARCHAR(255) COLLATE NOCASE,
    LoginPassword NVARCHAR(255) COLLATE NOCASE,
    RoleName NVARCHAR(255) COLLATE NOCASE,
    IsAdmin INT,
    AccessI INT,
    RecordStatus INT DEFAULT 1
);

CREATE TABLE Permissions (
    PermissionId INT PRIMARY KEY,
    Permission NVARCHAR(255) COLLATE NOCASE
);

CREATE TABLE UserPermissions (
    UserId INT,
    PermissionId INT
);

CREATE TABLE UserCompanies (
    UserId INT,
    CompanyId INT
);

-- Organisation.
CREATE TABLE Companies (
    CompanyId INTEGER PRIMARY KEY AUTOINCREMENT,
    CompanyFName NVARCHAR(255) COLLATE NOCASE,
    CompanySName NVARCHAR(255) COLLATE NOCASE,
    CompanyAddress NVARCHAR(4000) COLLATE NOCASE,
    CompanyIsVisible INT,
    CompanyeMail NVARCHAR(255) COLLATE NOCASE,
    CompanyWebsite NVARCHAR(255) COLLATE NOCASE,
    RecordStatus INT DEFAULT 1
);

CREATE TABLE Departments (
    DepartmentId INTEGER PRIMARY KEY AUTOINCREMENT,
    DepartmentFName NVARCHAR(255) COLLATE NOCASE,
    DepartmentSName NVARCHAR(255) COLLATE NOCASE,
    Description NVARCHAR(4000) COLLATE NOCASE,
    RecordStatus INT DEFAULT 1
);

CREATE TABLE Categories (
    CategoryId INTEGER PRIMARY KEY AUTOINCREMENT,
    CategoryFName NVARCHAR(255) COLLATE NOCASE,
    CategorySName NVARCHAR(255) COLLATE NOCASE,
    OTFormula NVARCHAR(255) COLLATE NOCASE,
    MinOT NVARCHAR(255) COLLATE NOCASE,
    MaxOT NVARCHAR(255) COLLATE NOCASE,
    GraceTime NVARCHAR(255) COLLATE NOCASE,
    EarlyGoingGraceTime NVARCHAR(255) COLLATE NOCASE,
    ConsiderFirstLastPunch INT,
    ConsiderEarlyPunch INT,
    ConsiderLatePunch INT,
    SundayWeeklyOff INT,
    SaturdayWeeklyOff INT,
    WhichSaturday NVARCHAR(255) COLLATE NOCASE,
    WeeklyOff1 NVARCHAR(255) COLLATE NOCASE,
    WeeklyOff2 NVARCHAR(255) COLLATE NOCASE,
    CalculateHalfDay INT,
    HalfDayMins NVARCHAR(255) COLLATE NOCASE,
    CalculateAbsentDay INT,
    AbsentDayMins NVARCHAR(255) COLLATE NOCASE,
    PCalculateHalfDay INT,
    PHalfDayMins NVARCHAR(255) COLLATE NOCASE,
    PCalculateAbsentDay INT,
    PAbsentDayMins NVARCHAR(255) COLLATE NOCASE,
    DeductBreakHours INT,
    MarkWOandHAsAbsent INT,
    MarkWOandHAsBothDayAbsent INT,
    MarkWOandHAsPreDayAbsent INT,
    TransferHPintoCompOff INT,
    TransferWOPintoCompOff INT,
    ForMissedPunch NVARCHAR(255) COLLATE NOCASE,
    MarkAsAbsentForLate INT,
    ContiousLateDay INT,
    AbsentDayType NVARCHAR(255) COLLATE NOCASE,
    MarkHalfDayForLate INT,
    MarkHalfDayForEarlyGoing INT,
    HalfDayLateByMins NVARCHAR(255) COLLATE NOCASE,
    HalfDayEarlyGoingMins NVARCHAR(255) COLLATE NOCASE,
    C1 NVARCHAR(255) COLLATE NOCASE,
    C2 NVARCHAR(255) COLLATE NOCASE,
    C3 NVARCHAR(255) COLLATE NOCASE,
    C4 NVARCHAR(255) COLLATE NOCASE,
    C5 NVARCHAR(255) COLLATE NOCASE,
    C6 NVARCHAR(255) COLLATE NOCASE,
    C7 NVARCHAR(255) COLLATE NOCASE,
    RecordStatus INT DEFAULT 1
);

CREATE TABLE Shifts (
    ShiftId INTEGER PRIMARY KEY AUTOINCREMENT,
    ShiftFName NVARCHAR(255) COLLATE NOCASE,
    ShiftSName NVARCHAR(255) COLLATE NOCASE,
    ShiftType NVARCHAR(255) COLLATE NOCASE,
    BeginTime NVARCHAR(50) COLLATE NOCASE,
    EndTime NVARCHAR(50) COLLATE NOCASE,
    ShiftDuration INT,
    Break1BeginTime NVARCHAR(50) COLLATE NOCASE,
    Break1EndTime NVARCHAR(50) COLLATE NOCASE,
    Break1Duration INT,
    Break2Duration INT,
    PunchBeginDuration INT DEFAULT 0,
    PunchEndDuration INT DEFAULT 0,
    IsGraceTimeApplicable INT,
    GraceTime NVARCHAR(255) COLLATE NOCASE,
    IsPartialDayApplicable INT,
    PartialDay NVARCHAR(255) COLLATE NOCASE,
    PartialDayBeginTime NVARCHAR(255) COLLATE NOCASE,
    PartialDayEndTime NVARCHAR(255) COLLATE NOCASE
);

CREATE TABLE Holidays (
    HolidayId INTEGER PRIMARY KEY AUTOINCREMENT,
    HolidayName NVARCHAR(255) COLLATE NOCASE,
    CompanyId INT,
    HolidayDate DATETIME,
    Description NVARCHAR(4000) COLLATE NOCASE,
    HolidayGroups NVARCHAR(255) COLLATE NOCASE
);

-- Employees and their biometric templates.
CREATE TABLE Employees (
    EmployeeId INTEGER PRIMARY KEY AUTOINCREMENT,
    EmployeeCode NVARCHAR(255) COLLATE NOCASE,
    EmployeeName NVARCHAR(255) COLLATE NOCASE,
    EmployeeCodeInDevice NVARCHAR(255) COLLATE NOCASE,
    StringCode NVARCHAR(255) COLLATE NOCASE,
    NumericCode BIGINT,
    CompanyId INT,
    DepartmentId INT,
    CategoryId INT,
    Designation NVARCHAR(255) COLLATE NOCASE,
    EmployementType NVARCHAR(255) COLLATE NOCASE,
    Status NVARCHAR(255) COLLATE NOCASE,
    Gender NVARCHAR(50) COLLATE NOCASE,
    DOJ DATETIME,
    DOC DATETIME,
    DOR DATETIME,
    DOB DATETIME,
    Location NVARCHAR(255) COLLATE NOCASE,
    Grade NVARCHAR(255) COLLATE NOCASE,
    Team NVARCHAR(255) COLLATE NOCASE,
    HolidayGroup INT,
    ShiftGroupId INT,
    ShiftRosterId INT,
    EmployeeRFIDNumber NVARCHAR(255) COLLATE NOCASE,
    EmployeeDevicePassword NVARCHAR(255) COLLATE NOCASE,
    EmployeeDeviceGroup NVARCHAR(50) COLLATE NOCASE,
    BloodGroup NVARCHAR(255) COLLATE NOCASE,
    WorkPlace NVARCHAR(255) COLLATE NOCASE,
    ExtensionNo NVARCHAR(255) COLLATE NOCASE,
    FatherName NVARCHAR(255) COLLATE NOCASE,
    MotherName NVARCHAR(255) COLLATE NOCASE,
    ContactNo NVARCHAR(255) COLLATE NOCASE,
    Email NVARCHAR(255) COLLATE NOCASE,
    PlaceOfBirth NVARCHAR(255) COLLATE NOCASE,
    Nomenee1 NVARCHAR(255) COLLATE NOCASE,
    Nomenee2 NVARCHAR(255) COLLATE NOCASE,
    ResidentialAddress NVARCHAR(4000) COLLATE NOCASE,
    PermanentAddress NVARCHAR(4000) COLLATE NOCASE,
    Remarks NVARCHAR(4000) COLLATE NOCASE,
    LoginName NVARCHAR(255) COLLATE NOCASE,
    LoginPassword NVARCHAR(255) COLLATE NOCASE,
    IsRecieveNotification INT,
    LastModifiedBy NVARCHAR(50) COLLATE NOCASE,
    RecordStatus INT DEFAULT 1
);

CREATE TABLE EmployeesBio (
    EmployeeId INT,
    BioType NVARCHAR(50) COLLATE NOCASE,
    BioVersion NVARCHAR(50) COLLATE NOCASE,
    BioId INT,
    Bio NVARCHAR(4000) COLLATE NOCASE
);

-- Leave and loans.
CREATE TABLE LeaveTypes (
    LeaveTypeId INTEGER PRIMARY KEY AUTOINCREMENT,
    LeaveTypeFName NVARCHAR(255) COLLATE NOCASE,
    LeaveTypeSName NVARCHAR(255) COLLATE NOCASE,
    Gender NVARCHAR(50) COLLATE NOCASE,
    ConsiderWeeklyOff INT,
    ConsiderHoliday INT,
    MarkedAs NVARCHAR(255) COLLATE NOCASE,
    CarryForwardLimit INT,
    YearlyLimit NVARCHAR(255) COLLATE NOCASE,
    Description NVARCHAR(4000) COLLATE NOCASE,
    IsAllowNegativeBalance INT,
    RecordStatus INT DEFAULT 1
);

CREATE TABLE LeaveEntries (
    LeaveEntryId INTEGER PRIMARY KEY AUTOINCREMENT,
    EmployeeId INT,
    LeaveTypeId INT,
    LeaveStatus NVARCHAR(255) COLLATE NOCASE,
    FromDate DATETIME,
    ToDate DATETIME,
    Remarks NVARCHAR(4000) COLLATE NOCASE,
    IsApproved INT,
    ApprovedBy NVARCHAR(255) COLLATE NOCASE,
    LastModifiedBy NVARCHAR(50) COLLATE NOCASE
);

CREATE TABLE LoanDetails (
    LoanId INTEGER PRIMARY KEY AUTOINCREMENT,
    EmployeeId INT,
    LoanDate DATETIME,
    LoanAmount NVARCHAR(255) COLLATE NOCASE,
    LoanType NVARCHAR(255) COLLATE NOCASE,
    InterestRate NVARCHAR(255) COLLATE NOCASE,
    TotalAmount NVARCHAR(255) COLLATE NOCASE,
    Remarks NVARCHAR(4000) COLLATE NOCASE,
    IsSalaryAdvance INT
);

CREATE TABLE LoanRepayments (
    LoanRepaymentId INTEGER PRIMARY KEY AUTOINCREMENT,
    LoanId INT,
    RepaymentMonth NVARCHAR(255) COLLATE NOCASE,
    TotalAmount NVARCHAR(255) COLLATE NOCASE,
    RepaymentYear NVARCHAR(255) COLLATE NOCASE,
    IsAutoDeduct INT,
    Remarks NVARCHAR(4000) COLLATE NOCASE
);

-- Devices, their punches, status and commands.
CREATE TABLE Devices (
    DeviceId INTEGER PRIMARY KEY AUTOINCREMENT,
    DeviceFName NVARCHAR(255) COLLATE NOCASE,
    DeviceSName NVARCHAR(255) COLLATE NOCASE,
    SerialNumber NVARCHAR(255) COLLATE NOCASE,
    DeviceDirection NVARCHAR(255) COLLATE NOCASE,
    ConnectionType NVARCHAR(255) COLLATE NOCASE,
    IpAddress NVARCHAR(255) COLLATE NOCASE,
    BaudRate NVARCHAR(255) COLLATE NOCASE,
    ComPort NVARCHAR(255) COLLATE NOCASE,
    CommKey NVARCHAR(255) COLLATE NOCASE,
    TransactionStamp NVARCHAR(50) COLLATE NOCASE DEFAULT '0',
    OpStamp NVARCHAR(255) COLLATE NOCASE,
    LastPing DATETIME,
    LastLogDownloadDate DATETIME,
    DeviceType NVARCHAR(255) COLLATE NOCASE,
    DownLoadType INT,
    TimeZone NVARCHAR(50) COLLATE NOCASE,
    DeviceLocation NVARCHAR(50) COLLATE NOCASE,
    TimeOut NVARCHAR(50) COLLATE NOCASE,
    C1 NVARCHAR(255) COLLATE NOCASE,
    C2 NVARCHAR(255) COLLATE NOCASE,
    C3 NVARCHAR(255) COLLATE NOCASE,
    C4 NVARCHAR(255) COLLATE NOCASE,
    C5 NVARCHAR(255) COLLATE NOCASE,
    C6 NVARCHAR(255) COLLATE NOCASE,
    C7 NVARCHAR(255) COLLATE NOCASE
);

CREATE TABLE DeviceLogs (
    DeviceLogId INTEGER PRIMARY KEY AUTOINCREMENT,
    DownloadDate DATETIME,
    DeviceId INT,
    UserId NVARCHAR(50) COLLATE NOCASE,
    LogDate DATETIME,
    Direction NVARCHAR(100) COLLATE NOCASE,
    AttDirection NVARCHAR(255) COLLATE NOCASE,
    C1 NVARCHAR(255) COLLATE NOCASE,
    C2 NVARCHAR(255) COLLATE NOCASE,
    C3 NVARCHAR(255) COLLATE NOCASE,
    C4 NVARCHAR(255) COLLATE NOCASE,
    C5 NVARCHAR(255) COLLATE NOCASE,
    C6 NVARCHAR(255) COLLATE NOCASE,
    C7 NVARCHAR(255) COLLATE NOCASE,
    WorkCode NVARCHAR(255) COLLATE NOCASE
);

CREATE TABLE PunchTimeDetails (
    PunchTimeDetailsId INTEGER PRIMARY KEY AUTOINCREMENT,
    tktno NVARCHAR(255) COLLATE NOCASE,
    hhmm FLOAT,
    tmmm FLOAT,
    hh_mm FLOAT,
    flag NVARCHAR(255) COLLATE NOCASE,
    date DATETIME,
    sno FLOAT,
    INOUT NVARCHAR(255) COLLATE NOCASE
);

CREATE TABLE DevicesStatus (
    DeviceStatusId INTEGER PRIMARY KEY AUTOINCREMENT,
    DeviceId INT,
    DeviceStatus NVARCHAR(255) COLLATE NOCASE,
    LastDeviceStatusOn DATETIME
);

CREATE TABLE DeviceConnectivityLogs (
    StatusDateTime DATETIME,
    DeviceId INT,
    Status NVARCHAR(255) COLLATE NOCASE,
    ConnectedFrom NVARCHAR(255) COLLATE NOCASE
);

CREATE TABLE DeviceCommands (
    DeviceCommandId INTEGER PRIMARY KEY AUTOINCREMENT,
    Title NVARCHAR(255) COLLATE NOCASE,
    DeviceCommand NVARCHAR(4000) COLLATE NOCASE,
    SerialNumber NVARCHAR(255) COLLATE NOCASE,
    Status NVARCHAR(255) COLLATE NOCASE,
    Type NVARCHAR(255) COLLATE NOCASE,
    CreationDate DATETIME,
    ExecutionDate DATETIME
);

CREATE TABLE DeviceOperationLogs (
    DeviceOperationLogId INTEGER PRIMARY KEY AUTOINCREMENT,
    DeviceOperationLogCode INT,
    DeviceOperationLogExecutedOn DATETIME,
    SerialNumber NVARCHAR(255) COLLATE NOCASE
);

CREATE TABLE DeviceOperationLogTypes (
    OperationLogTypeId INTEGER PRIMARY KEY AUTOINCREMENT,
    OperationLogTypeCode INT,
    OperationLogTypeName NVARCHAR(255) COLLATE NOCASE
);

CREATE TABLE DeviceErrorMessages (
    DeviceErrorMessageId INTEGER PRIMARY KEY AUTOINCREMENT,
    SerialNumber NVARCHAR(50) COLLATE NOCASE,
    ErrorMessage NVARCHAR(500) COLLATE NOCASE,
    LogStream NVARCHAR(4000) COLLATE NOCASE,
    CreatedDate NVARCHAR(50) COLLATE NOCASE
);

CREATE TABLE DeviceGreetings (
    DeviceGreetingId INTEGER PRIMARY KEY AUTOINCREMENT,
    GreetingType NVARCHAR(255) COLLATE NOCASE,
    StartTime DATETIME,
    ValidMinutes INT,
    DeviceId INT,
    Content NVARCHAR(255) COLLATE NOCASE
);

CREATE TABLE EmployeesGreetings (
    EmployeesGreetingId INTEGER PRIMARY KEY AUTOINCREMENT,
    EmployeeCodeInDevice NVARCHAR(255) COLLATE NOCASE,
    DeviceGreetingId INT
);

CREATE TABLE WorkCodes (
    WorkCode NVARCHAR(50) COLLATE NOCASE PRIMARY KEY,
    WorkCodeName NVARCHAR(255) COLLATE NOCASE,
    Description NVARCHAR(4000) COLLATE NOCASE
);

CREATE TABLE VerificationMode (
    VerifyMethodCode INT,
    VerifyMethodName NVARCHAR(4000) COLLATE NOCASE
);

CREATE TABLE AttendanceStates (
    AttStateCode INT,
    AttStateName NVARCHAR(4000) COLLATE NOCASE
);

-- Log export: text-file format and the copies to another database (one row each).
CREATE TABLE LogRecordFormat (
    LogFormatId INTEGER PRIMARY KEY AUTOINCREMENT,
    Status NVARCHAR(255) COLLATE NOCASE,
    FileName NVARCHAR(255) COLLATE NOCASE,
    PrefixFileName NVARCHAR(255) COLLATE NOCASE,
    FileFormat NVARCHAR(255) COLLATE NOCASE,
    Separator NVARCHAR(255) COLLATE NOCASE,
    DataField1 NVARCHAR(255) COLLATE NOCASE,
    DataField2 NVARCHAR(255) COLLATE NOCASE,
    DataField3 NVARCHAR(255) COLLATE NOCASE,
    DataField4 NVARCHAR(255) COLLATE NOCASE,
    DataField5 NVARCHAR(255) COLLATE NOCASE,
    DataField6 NVARCHAR(255) COLLATE NOCASE,
    DataField7 NVARCHAR(255) COLLATE NOCASE,
    DataField8 NVARCHAR(255) COLLATE NOCASE,
    DataField9 NVARCHAR(255) COLLATE NOCASE,
    Format1 NVARCHAR(255) COLLATE NOCASE,
    Format2 NVARCHAR(255) COLLATE NOCASE,
    Format3 NVARCHAR(255) COLLATE NOCASE,
    Format4 NVARCHAR(255) COLLATE NOCASE,
    Format5 NVARCHAR(255) COLLATE NOCASE,
    Format6 NVARCHAR(255) COLLATE NOCASE,
    Format7 NVARCHAR(255) COLLATE NOCASE,
    Format8 NVARCHAR(255) COLLATE NOCASE,
    Format9 NVARCHAR(255) COLLATE NOCASE,
    Lbl1 NVARCHAR(255) COLLATE NOCASE,
    Lbl2 NVARCHAR(255) COLLATE NOCASE,
    InDir NVARCHAR(255) COLLATE NOCASE,
    OutDir NVARCHAR(255) COLLATE NOCASE,
    BreakIn NVARCHAR(255) COLLATE NOCASE,
    BreakOut NVARCHAR(255) COLLATE NOCASE,
    SqlStatus NVARCHAR(255) COLLATE NOCASE,
    MSAccessStatus NVARCHAR(255) COLLATE NOCASE,
    OracleStatus NVARCHAR(255) COLLATE NOCASE
);

CREATE TABLE ParallelDatabaseDetails (
    IsParallelDatabaseDowload INT,
    DatabaseType NVARCHAR(255) COLLATE NOCASE,
    Service NVARCHAR(255) COLLATE NOCASE,
    Port NVARCHAR(255) COLLATE NOCASE,
    ServerName NVARCHAR(255) COLLATE NOCASE,
    DatabaseName NVARCHAR(255) COLLATE NOCASE,
    DatabaseUserName NVARCHAR(255) COLLATE NOCASE,
    DatabasePassword NVARCHAR(255) COLLATE NOCASE,
    TableName NVARCHAR(255) COLLATE NOCASE,
    EmployeeCode NVARCHAR(255) COLLATE NOCASE,
    LogDate NVARCHAR(255) COLLATE NOCASE,
    Direction NVARCHAR(255) COLLATE NOCASE,
    WorkCode NVARCHAR(255) COLLATE NOCASE,
    IsReservedField1 INT,
    IsReservedField2 INT,
    ReservedField1 NVARCHAR(255) COLLATE NOCASE,
    ReservedField1Value NVARCHAR(255) COLLATE NOCASE,
    ReservedField2 NVARCHAR(255) COLLATE NOCASE,
    ReservedField2Value NVARCHAR(255) COLLATE NOCASE,
    LogTime NVARCHAR(255) COLLATE NOCASE,
    LogDateTime NVARCHAR(255) COLLATE NOCASE,
    LogTimeFormat NVARCHAR(255) COLLATE NOCASE,
    LogDateTimeFormat NVARCHAR(255) COLLATE NOCASE,
    LogDateFormat NVARCHAR(255) COLLATE NOCASE,
    InValue NVARCHAR(255) COLLATE NOCASE,
    OutValue NVARCHAR(255) COLLATE NOCASE,
    SerialNumber NVARCHAR(255) COLLATE NOCASE
);

CREATE TABLE ParallelAttLogExportDetails (
    IsParallelDatabaseDowload INT,
    DatabaseType NVARCHAR(255) COLLATE NOCASE,
    Service NVARCHAR(255) COLLATE NOCASE,
    Port NVARCHAR(255) COLLATE NOCASE,
    ServerName NVARCHAR(255) COLLATE NOCASE,
    DatabaseName NVARCHAR(255) COLLATE NOCASE,
    DatabaseUserName NVARCHAR(255) COLLATE NOCASE,
    DatabasePassword NVARCHAR(255) COLLATE NOCASE,
    TableName NVARCHAR(255) COLLATE NOCASE,
    DBPath NVARCHAR(255) COLLATE NOCASE,
    AttendanceDate NVARCHAR(255) COLLATE NOCASE,
    AttendanceDateFormat NVARCHAR(255) COLLATE NOCASE,
    EmployeeCode NVARCHAR(255) COLLATE NOCASE,
    Company NVARCHAR(255) COLLATE NOCASE,
    Category NVARCHAR(255) COLLATE NOCASE,
    Department NVARCHAR(255) COLLATE NOCASE,
    Designation NVARCHAR(255) COLLATE NOCASE,
    EmployementType NVARCHAR(255) COLLATE NOCASE,
    InDate NVARCHAR(255) COLLATE NOCASE,
    InDateFormat NVARCHAR(255) COLLATE NOCASE,
    InTime NVARCHAR(255) COLLATE NOCASE,
    InTimeFormat NVARCHAR(255) COLLATE NOCASE,
    InDevice NVARCHAR(255) COLLATE NOCASE,
    InLocation NVARCHAR(255) COLLATE NOCASE,
    OutDate NVARCHAR(255) COLLATE NOCASE,
    OutDateFormat NVARCHAR(255) COLLATE NOCASE,
    OutTime NVARCHAR(255) COLLATE NOCASE,
    OutTimeFormat NVARCHAR(255) COLLATE NOCASE,
    OutDevice NVARCHAR(255) COLLATE NOCASE,
    OutLocation NVARCHAR(255) COLLATE NOCASE,
    Status NVARCHAR(255) COLLATE NOCASE,
    StatusCode NVARCHAR(255) COLLATE NOCASE,
    Duration NVARCHAR(255) COLLATE NOCASE,
    LateBy NVARCHAR(255) COLLATE NOCASE,
    EarlyBy NVARCHAR(255) COLLATE NOCASE,
    OverTime NVARCHAR(255) COLLATE NOCASE,
    IsOnLeave NVARCHAR(255) COLLATE NOCASE,
    LeaveType NVARCHAR(255) COLLATE NOCASE,
    IsOnOD NVARCHAR(255) COLLATE NOCASE,
    ODDuration NVARCHAR(255) COLLATE NOCASE,
    PunchRecords NVARCHAR(255) COLLATE NOCASE,
    ShiftName NVARCHAR(255) COLLATE NOCASE,
    IsReservedField1 INT,
    IsReservedField2 INT,
    IsReservedField3 INT,
    ReservedField1 NVARCHAR(255) COLLATE NOCASE,
    ReservedField1Value NVARCHAR(255) COLLATE NOCASE,
    ReservedField2 NVARCHAR(255) COLLATE NOCASE,
    ReservedField2Value NVARCHAR(255) COLLATE NOCASE,
    ReservedField3 NVARCHAR(255) COLLATE NOCASE,
    ReservedField3Value NVARCHAR(255) COLLATE NOCASE
);

-- First data.

INSERT INTO MasterSettings (IsAlphaNumericEmployeeCode, IsDeviceCodeSame, IsFixedShift, ShiftBeginTime, ShiftEndTime,
    ExtraHourShiftExpires, AttendanceYearStartDate, AttendanceYearStartMonth, PunchBeginDuration, MinDiffBetweenTwoPunch,
    IsAutoBackUp, BackUpdays, AutoBackuppath, LastBackUpDate, IsAutoShift, IsAutoClearLogs,
    MemoAbsentSubject, MemoLateEarlySubject, MemoMissedPunchSubject, MemoSignature,
    MemoAbsentText, MemoLateEarlyText, MemoMissedPunchText,
    MemoHalfDayForLateEarlySubject, MemoHalfDayForLateEarlyText,
    EmployeePhotoPath, VisitorPhotoPath, VisitorFingerPrintPath, VehiclePhotoPath, Version)
VALUES (-1, -1, 0, '09:00', '18:00',
    0, '01', '01', 0, 0,
    0, 0, '', '1900-01-01', 0, 0,
    'ABSENTEEISM NOTICE/MEMO.', 'LATE-COMING/EARLY-GOING NOTICE/MEMO.', 'MISSED OUT PUNCH NOTICE/MEMO.', 'Administrator',
    'It has been observed from the Attendance Record that you were Absent from the duty unauthorisedly i.e. without permission on below said attendance date. Please give an explanation to the Authorised person immediately.',
    'It has been observed from the Attendance Record that you were  Coming Late or Going Early from the duty unauthorisedly i.e. without permission on below said attendance date. Please give an explanation to the Authorised person immediately.',
    'It  has been observed from the Attendance Record that you are not punching properly which is resulting into Missed Out Punch records in our attendance reports. Kindly explain the reason and co-operate with us to know exact out punch.',
    'HALF DAY FOR LATE-COMING/EARLY-GOING NOTICE/MEMO.',
    'It has been observed from the Attendance Record that you were late coming/early going unauthorisedly i.e. without permission on below said attendance date. Hence, we have marked you as Half day.',
    '', '', '', '', 'eTimeTrackLite 6.6');

-- Company, department and category 1: employees created from a device code point at them.
INSERT INTO Companies (CompanyId, CompanyFName, CompanySName, CompanyAddress, CompanyIsVisible, CompanyeMail, CompanyWebsite, RecordStatus)
VALUES (1, 'Default', 'Default', '', -1, '', '', 1);
INSERT INTO Departments (DepartmentId, DepartmentFName, DepartmentSName, Description, RecordStatus)
VALUES (1, 'Default', 'Default', '', 1);
INSERT INTO Categories (CategoryId, CategoryFName, CategorySName, OTFormula, MinOT, MaxOT, GraceTime, EarlyGoingGraceTime,
    ConsiderFirstLastPunch, ConsiderEarlyPunch, ConsiderLatePunch, SundayWeeklyOff, SaturdayWeeklyOff, WhichSaturday,
    WeeklyOff1, WeeklyOff2, CalculateHalfDay, HalfDayMins, CalculateAbsentDay, AbsentDayMins,
    PCalculateHalfDay, PHalfDayMins, PCalculateAbsentDay, PAbsentDayMins, DeductBreakHours,
    MarkWOandHAsAbsent, MarkWOandHAsBothDayAbsent, MarkWOandHAsPreDayAbsent, TransferHPintoCompOff, TransferWOPintoCompOff,
    ForMissedPunch, MarkAsAbsentForLate, ContiousLateDay, AbsentDayType,
    MarkHalfDayForLate, MarkHalfDayForEarlyGoing, HalfDayLateByMins, HalfDayEarlyGoingMins, RecordStatus)
VALUES (1, 'Default', 'Default', '', '0', '0', '0', '0',
    0, 0, 0, 0, 0, '',
    '0', '6', 0, '0', 0, '0',
    0, '0', 0, '0', 0,
    -1, -1, 0, 0, 0,
    '', 0, 0, '',
    0, 0, '0', '0', 1);

-- Shift 2 is the fixed shift that the master settings rewrite.
INSERT INTO Shifts (ShiftId, ShiftFName, ShiftSName, ShiftType, BeginTime, EndTime, ShiftDuration, PunchBeginDuration, PunchEndDuration,
    IsGraceTimeApplicable, GraceTime, IsPartialDayApplicable, PartialDay, PartialDayBeginTime, PartialDayEndTime)
VALUES (2, 'Fixed Shift', 'FS', '', '09:00', '18:00', 540, 0, 0, 0, '', 0, '', '', '');

-- Devices 1 and 2 are the manual-entry devices that device lists leave out.
INSERT INTO Devices (DeviceId, DeviceFName, DeviceSName, SerialNumber, DeviceDirection, ConnectionType, IpAddress, BaudRate, ComPort,
    CommKey, TransactionStamp, OpStamp, LastPing, DeviceType, DownLoadType, TimeZone, DeviceLocation, TimeOut)
VALUES (1, 'Manual Entry(Attendance)', 'ME(Attendance)', '', 'inout', 'Tcp/IP', '', '', '', '0', '0', '0', '1900-01-01', 'Attendance', 1, '330', '', '300');
INSERT INTO Devices (DeviceId, DeviceFName, DeviceSName, SerialNumber, DeviceDirection, ConnectionType, IpAddress, BaudRate, ComPort,
    CommKey, TransactionStamp, OpStamp, LastPing, DeviceType, DownLoadType, TimeZone, DeviceLocation, TimeOut)
VALUES (2, 'Manual Entry(Canteen)', 'ME(Canteen)', '', 'inout', 'Tcp/IP', '', '', '', '0', '0', '0', '1900-01-01', 'Canteen', 1, '330', '', '300');

INSERT INTO WorkCodes (WorkCode, WorkCodeName, Description) VALUES ('0', '0', '');

-- The permission names the pages check; 88 and 89 (AboutUs, Utilities) are the ones the About and Utilities pages check.
INSERT INTO Permissions (PermissionId, Permission) VALUES
    (1, 'Users'), (2, 'ViewUsers'), (3, 'AddUsers'), (4, 'EditUsers'), (5, 'DeleteUsers'),
    (6, 'MasterSettings'), (7, 'MailSettings'),
    (8, 'Companies'), (9, 'ViewCompanies'), (10, 'AddCompanies'), (11, 'EditCompanies'), (12, 'DeleteCompanies'),
    (13, 'Departments'), (14, 'ViewDepartments'), (15, 'AddDepartments'), (16, 'EditDepartments'), (17, 'DeleteDepartments'),
    (18, 'EmpCategories'), (19, 'ViewEmpCategories'), (20, 'AddEmpCategories'), (21, 'EditEmpCategories'), (22, 'DeleteEmpCategories'),
    (23, 'Shifts'), (24, 'ViewShifts'), (25, 'AddShifts'), (26, 'EditShifts'), (27, 'DeleteShifts'),
    (28, 'ShiftCalendars'), (29, 'ViewShiftCalendars'), (30, 'AddShiftCalendars'), (31, 'EditShiftCalendars'), (32, 'DeleteShiftCalendars'),
    (33, 'Holidays'), (34, 'ViewHolidays'), (35, 'AddHolidays'), (36, 'EditHolidays'), (37, 'DeleteHolidays'),
    (38, 'Employees'), (39, 'ViewEmployees'), (40, 'AddEmployees'), (41, 'EditEmployees'), (42, 'DeleteEmployees'),
    (43, 'LeaveTypes'), (44, 'ViewLeaveTypes'), (45, 'AddLeaveTypes'), (46, 'EditLeaveTypes'), (47, 'DeleteLeaveTypes'),
    (48, 'DepartmentShifts'), (49, 'ViewDepartmentShifts'), (50, 'AddDepartmentShifts'), (51, 'EditDepartmentShifts'), (52, 'DeleteDepartmentShifts'),
    (53, 'EmployeeShifts'), (54, 'ViewEmployeeShifts'), (55, 'AddEmployeeShifts'), (56, 'EditEmployeeShifts'), (57, 'DeleteEmployeeShifts'),
    (58, 'LeaveEntries'), (59, 'ViewLeaveEntries'), (60, 'AddLeaveEntries'), (61, 'EditLeaveEntries'), (62, 'DeleteLeaveEntries'),
    (63, 'OutDoorEntries'), (64, 'ViewOutDoorEntries'), (65, 'AddOutDoorEntries'), (66, 'EditOutDoorEntries'), (67, 'DeleteOutDoorEntries'),
    (68, 'LogRecords'), (69, 'ViewLogRecords'), (70, 'AddLogRecords'), (71, 'EditLogRecords'), (72, 'DeleteLogRecords'),
    (73, 'OTRegister'), (74, 'LeaveSummary'), (75, 'AttendanceLogs'), (76, 'DeviceManagement'), (77, 'ImportEmployees'),
    (78, 'ExportEmployees'), (79, 'BackUpDatabase'), (80, 'BackupRestoreOldLogs'), (81, 'AttendanceRegister'), (82, 'GenerateReports'),
    (83, 'OnlineDownloader'), (84, 'VisitorManagement'), (85, 'ManageWorkCode'), (86, 'ManageCanteen'), (87, 'PayrollManagement'),
    (88, 'AboutUs'), (89, 'Utilities');

-- First administrator: login admin, password admin (stored as the lower-case hex MD5 the
-- library's EncryptPassword gives). An administrator holds every permission.
INSERT INTO Users (UserId, LoginName, LoginPassword, RoleName, IsAdmin, AccessI, RecordStatus)
VALUES (1, 'admin', '21232f297a57a5a743894a0e4a801fc3', 'Administrator', -1, 0, 1);
INSERT INTO UserCompanies (UserId, CompanyId) VALUES (1, 1);

INSERT INTO VerificationMode (VerifyMethodCode, VerifyMethodName) VALUES
    (0, 'VS_FP_OR_PW_OR_RF_OR_FACE'), (1, 'VS_FP'), (2, 'VS_PIN'), (3, 'VS_PW'), (4, 'VS_RF'),
    (5, 'VS_FP_OR_PW'), (6, 'VS_FP_OR_RF'), (7, 'VS_PW_OR_RF'), (8, 'VS_PIN_AND_FP'), (9, 'VS_FP_AND_PW'),
    (10, 'VS_FP_AND_RF'), (11, 'VS_PW_AND_RF'), (12, 'VS_FP_AND_PW_AND_RF'), (13, 'VS_PIN_AND_FP_AND_PW'),
    (14, 'VS_FP_AND_RF_OR_PIN'), (15, 'VS_FACE'), (16, 'VS_FACE_AND_FP'), (17, 'VS_FACE_AND_PW'),
    (18, 'VS_FACE_AND_RF'), (19, 'VS_FACE_AND_FP_AND_RF'), (20, 'VS_FACE_AND_FP_AND_PW'), (21, 'VS_OTHER'), (22, 'VS_NUM');

INSERT INTO AttendanceStates (AttStateCode, AttStateName) VALUES
    (0, 'Check-In'), (1, 'Check-Out'), (2, 'Break-Out'), (3, 'Break-In'), (4, 'OT-In'), (5, 'OT-Out');

INSERT INTO DeviceOperationLogTypes (OperationLogTypeCode, OperationLogTypeName) VALUES
    (0, 'Power On'), (1, 'Power Off'), (2, 'The Authentication is Failed'), (3, 'Alarm'),
    (4, 'Enter into the Main Menu'), (5, 'Change The Setting'), (6, 'Enroll a FingerPrint'), (7, 'Enroll a Password'),
    (8, 'Enroll a HID Card'), (9, 'Delete a User'), (10, 'Delete a FingerPrint'), (11, 'Delete a Password'),
    (12, 'Delete a RFID Card'), (13, 'Clear the Data'), (14, 'Create a MF Card'), (15, 'Enroll a MF Card'),
    (16, 'Register  a MF Card'), (17, 'Delete The Registration of MF Card'), (18, 'Clear the MF Cards Content'),
    (19, 'Move The Enroll Data into Card'), (20, 'Coyp The Data in The Card to The Machine'), (21, 'Set The Time'),
    (22, 'Factory Setting'), (23, 'Delete The In And Out Record'), (24, 'Clear The Administrator Privilege'),
    (25, 'Modify The Setting of Access Control Group'), (26, 'Modify The Setting Of User Access Control'),
    (27, 'Modify The Time Field Of Access Control'), (28, 'Modify The Setting Of Unclock Combination'), (29, 'Unclock'),
    (30, 'Enroll a User'), (31, 'Change The Finger Prints Attribute'), (32, 'Duress Alarm');

INSERT INTO LogRecordFormat (Status, FileName, PrefixFileName, FileFormat, Separator,
    DataField1, DataField2, DataField3, DataField4, DataField5, DataField6, DataField7, DataField8,
    Format1, Format2, Format3, Format4, Format5, Format6, Format7, Format8,
    Lbl1, Lbl2, InDir, OutDir, BreakIn, BreakOut, SqlStatus, MSAccessStatus, OracleStatus)
VALUES ('True', 'dd-MM-yyyy', '', 'dat', 'Tab',
    'Employee code', 'Punch DateTime', 'Device Id', 'Direction', 'None', 'None', 'None', '',
    '9', 'dd-MMM-yyyy HH:mm:ss', '9', '0', '', '', '', '',
    'lbl_Out_Dir4', 'txt_OutDirSymbol4', '0', '1', '3', '2', 'False', 'False', 'False');

-- Parallel export settings: present and switched off.
INSERT INTO ParallelDatabaseDetails (IsParallelDatabaseDowload, DatabaseType, Service, Port, ServerName, DatabaseName,
    DatabaseUserName, DatabasePassword, TableName, EmployeeCode, LogDate, Direction, WorkCode,
    IsReservedField1, IsReservedField2, ReservedField1, ReservedField1Value, ReservedField2, ReservedField2Value,
    LogTime, LogDateTime, LogTimeFormat, LogDateTimeFormat, LogDateFormat, InValue, OutValue, SerialNumber)
VALUES (0, 'MS SQL Server', '', '', 'localhost', 'TimeTrack',
    '', '', 'AttendanceLogs', 'EmployeeCode', 'LogDate', 'Direction', 'WorkCode',
    0, 0, '', '', '', '',
    'LogTime', 'LogDateTime', 'yyyy-MM-dd HH:mm:ss', 'yyyy-MM-dd HH:mm:ss', 'yyyy-MM-dd HH:mm:ss', 'in', 'out', '');

INSERT INTO ParallelAttLogExportDetails (IsParallelDatabaseDowload, DatabaseType, Service, Port, ServerName, DatabaseName,
    DatabaseUserName, DatabasePassword, TableName, DBPath, AttendanceDate, AttendanceDateFormat, EmployeeCode, Company, Category,
    Department, Designation, EmployementType, InDate, InDateFormat, InTime, InTimeFormat, InDevice, InLocation, OutDate,
    OutDateFormat, OutTime, OutTimeFormat, OutDevice, OutLocation, Status, StatusCode, Duration, LateBy, EarlyBy, OverTime,
    IsOnLeave, LeaveType, IsOnOD, ODDuration, PunchRecords, ShiftName, IsReservedField1, IsReservedField2, IsReservedField3,
    ReservedField1, ReservedField1Value, ReservedField2, ReservedField2Value, ReservedField3, ReservedField3Value)
VALUES (0, 'Oracle', 'XE', '1521', 'Localhost', ' ',
    ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ',
    ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ',
    ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ',
    ' ', ' ', ' ', ' ', ' ', ' ', 0, 0, 0,
    ' ', ' ', ' ', ' ', ' ', ' ');

COMMIT;
